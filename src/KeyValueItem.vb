''' <summary>
''' Holds a mutable pair of strings that the constructor sets together. Key and Value then read or
''' replace either string on its own, with no checks on either.
''' </summary>
Friend NotInheritable Class KeyValueItem
    Private mKey, mValue As String

    Friend Sub New(keyText As String, valueText As String)
        mKey = keyText
        mValue = valueText
    End Sub

    Friend Property Key As String
        Get
            Return mKey
        End Get
        Set(newKey As String)
            mKey = newKey
        End Set
    End Property

    Friend Property Value As String
        Get
            Return mValue
        End Get
        Set(newValue As String)
            mValue = newValue
        End Set
    End Property
End Class
