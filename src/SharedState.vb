''' <summary>
''' The session's entries, kept where the dialogs look for duplicates and the serializer reads them.
''' </summary>
Friend NotInheritable Class SharedState
    ''' <summary>Substitution variables under their |name| key.</summary>
    Friend Shared NameRecords As New Dictionary(Of String, NameRecord)
    ''' <summary>Sender profiles under ListHelpers.BuildProfileKey of address, name, server and reply address.</summary>
    Friend Shared Profiles As New Dictionary(Of String, ProfileData)
    ''' <summary>Variable names that are taken, each under its |name| key.</summary>
    Friend Shared DomPatternsAll As New List(Of String)
    Friend Shared UsedKeys As New List(Of String)
    Friend Shared UsedTitles As New List(Of String)
    ''' <summary>Addresses of the recipients list.</summary>
    Friend Shared EmailsAdicionados As New List(Of String)
    ''' <summary>Attachments list rows under ListHelpers.JoinAndHash of their two columns.</summary>
    Friend Shared Attachments As New Dictionary(Of String, KeyValueItem)
    ''' <summary>Recipients under their address: Key is the address, Value the name.</summary>
    Friend Shared EmailsSalvos As New Dictionary(Of String, NamePair)
End Class
