''' <summary>
''' The session's entries, kept where the dialogs look for duplicates and the serializer reads them.
''' </summary>
Friend NotInheritable Class SharedState
    ''' <summary>Substitution variables under their |name| key.</summary>
    Friend Shared NameRecords As New Dictionary(Of String, NameRecord)
    ''' <summary>Sender profiles under ListHelpers.BuildDelimitedList of address, name, server and reply address.</summary>
    Friend Shared Profiles As New Dictionary(Of String, ProfileData)
    ''' <summary>Variable names that are taken, each under its |name| key.</summary>
    Friend Shared DomPatternsAll As New List(Of String)
    Friend Shared UsedKeys As New List(Of String)
    Friend Shared UsedTitles As New List(Of String)
    Friend Shared EmailsAdicionados As New List(Of String)
    ''' <summary>Recipients under ListHelpers.JoinAndHash of address and name.</summary>
    Friend Shared bpk As New Dictionary(Of String, KeyValueItem)
    ''' <summary>Subjects under their text.</summary>
    Friend Shared bpq As New Dictionary(Of String, NamePair)
    ''' <summary>Recipients under their address.</summary>
    Friend Shared EmailsSalvos As New Dictionary(Of String, KeyValueItem)
End Class
