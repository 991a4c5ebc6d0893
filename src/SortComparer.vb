Friend NotInheritable Class SortComparer
    Implements IComparer

    Private m_Order As SortOrder
    Private m_SortType As String
    Private m_Comparer As New CaseInsensitiveComparer()

    ''' <summary>
    ''' How a column's text is compared: the names are the sort types that Compare reads.
    ''' </summary>
    Friend Enum ConfigOption
        Text
        WholeNumber
        Size
    End Enum

    Friend Property Order As SortOrder
        Get
            Return m_Order
        End Get
        Set(ByVal value As SortOrder)
            m_Order = value
        End Set
    End Property

    ''' <summary>
    ''' Any order other than Ascending, Descending or None falls back to Ascending.
    ''' </summary>
    Friend Sub New(ByVal order As SortOrder, Optional ByVal sortType As String = "")
        On Error Resume Next

        m_Order = order
        m_SortType = sortType

        ' // If sort order is unknown, then set it to ascending
        If Not m_Order = SortOrder.Ascending And Not m_Order = SortOrder.Descending And Not m_Order = SortOrder.None Then
            m_Order = SortOrder.Ascending
        End If
    End Sub

    '// Compare the key.
    Friend Function Compare(ByVal x As Object, ByVal y As Object) As Integer Implements IComparer.Compare

        ' Text that is not a number counts as zero in the number and size columns.
        On Error Resume Next

        Dim result As Integer
        Dim compareResult As Integer

        ' Both keys are lowercased, so text order ignores case.
        Dim xText As String = LCase(x.ToString())
        Dim yText As String = LCase(y.ToString())

        Select Case m_SortType
            Case "WholeNumber"
                ' An empty or non-numeric cell counts as zero, so such entries sort with zeros.
                If Not IsNumeric(xText) Then
                    xText = "0"
                End If
                If Not IsNumeric(yText) Then
                    yText = "0"
                End If
                ' // Number is a whole number
                compareResult = m_Comparer.Compare(Int(xText), Int(yText))
            Case "Size"
                ' Size is represented by numbers + a string. We want to sort by the numbers
                xText = xText.Replace(" kb", String.Empty)
                yText = yText.Replace(" kb", String.Empty)
                compareResult = m_Comparer.Compare(Int(If(IsNumeric(xText), xText, "0")), Int(If(IsNumeric(yText), yText, "0")))
            Case Else
                ' // Text is fine
                compareResult = m_Comparer.Compare(xText, yText)
        End Select

        ' // If we're ascending, return the item
        If m_Order = SortOrder.Ascending Then
            result = compareResult

            ' // If we're descending, return the item reversed
        ElseIf m_Order = SortOrder.Descending Then
            ' Descending negates the result: comparing 3 with 7 gives a positive value, so 7 sorts
            ' first.
            result = -compareResult

        Else
            'Return zero if the sort order is none
            result = 0

        End If

        ' With None, every pair returns zero, so all items are treated as equal.
        Return result
    End Function
End Class
