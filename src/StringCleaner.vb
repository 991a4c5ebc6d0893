''' <summary>
''' Removes cc tokens along with the space, comma or semicolon around them, then collapses runs of
''' spaces and optionally trims the ends.
''' </summary>
Friend NotInheritable Class StringCleaner
    Friend Shared Function CleanText(ByVal text As String, ByVal flag As Boolean, ByVal trimResult As Boolean) As String
        On Error Resume Next

        ' Each pattern takes its flanking delimiters with it, so "a cc b" becomes "ab", and the
        ' patterns are applied in the listed order.
        If text.Contains(" cc ") Then text = text.Replace(" cc ", String.Empty)
        If text.Contains(" cc,") Then text = text.Replace(" cc,", String.Empty)
        If text.Contains(" cc;") Then text = text.Replace(" cc;", String.Empty)
        If text.Contains(",cc;") Then text = text.Replace(",cc;", String.Empty)
        If text.Contains(",cc ") Then text = text.Replace(",cc ", String.Empty)
        If text.Contains(";cc;") Then text = text.Replace(";cc;", String.Empty)
        If text.Contains(";cc ") Then text = text.Replace(";cc ", String.Empty)
        If text.Contains(";cc,") Then text = text.Replace(";cc,", String.Empty)
        If text.Contains(" Cc ") Then text = text.Replace(" Cc ", String.Empty)
        If text.Contains(" Cc ;") Then text = text.Replace(" Cc ;", String.Empty)

        ' Each pass halves the runs of spaces until no double space is left, so five spaces become
        ' three, then two, then one.
        While (text.Contains("  "))
            text = text.Replace("  ", " ")
            If Not text.Contains("  ") Then Exit While
        End While

        If trimResult Then text = text.Trim()

        Return text
    End Function
End Class
