''' <summary>
''' Converts text to dates, builds a date from separate text parts, shifts and formats dates, and
''' maps DateTime.Compare onto three codes. BuildDateFromParts turns each part into an integer
''' through ToIntegerOrZero and passes the integers to CreateDateClamped. CreateDateClamped pulls
''' each part into range before it constructs the DateTime. Parsing and formatting follow the
''' current culture.
''' </summary>
Friend NotInheritable Class DateHelper

    Friend Shared Function IsValidDate(ByVal input As String) As Boolean
        On Error Resume Next

        Dim dateValue As Date
        ' TryParse reports success without throwing, and the parsed value is discarded.
        If Date.TryParse(input, dateValue) Then Return True Else Return False

    End Function

    Friend Shared Function ParseDate(ByVal input As String) As System.DateTime
        On Error Resume Next

        Dim dateValue As Date
        ' On failure TryParse leaves DateTime.MinValue, so that value comes back for unparseable
        ' text; call IsValidDate first to tell a real MinValue from a failure.
        Date.TryParse(input, dateValue)
        Return dateValue

    End Function

    ''' <summary>
    '''  Returns a datetime value.
    ''' </summary>
    Friend Shared Function BuildDateFromParts(ByVal yearInput As String, ByVal monInput As String, ByVal dayInput As String, ByVal hourInput As String, ByVal minInput As String, ByVal secInput As String) As System.DateTime
        On Error Resume Next

        Dim year, mon, day, hour, min, sec As Integer

        ' Text that CInt cannot convert becomes 0. CreateDateClamped then raises that 0 to 1 for
        ' year, month and day, and keeps it as 0 for the time parts.
        year = ToIntegerOrZero(yearInput)
        mon = ToIntegerOrZero(monInput)
        day = ToIntegerOrZero(dayInput)
        hour = ToIntegerOrZero(hourInput)
        min = ToIntegerOrZero(minInput)
        sec = ToIntegerOrZero(secInput)

        Return CreateDateClamped(year, mon, day, hour, min, sec)

    End Function

    ''' <summary>
    ''' Returns a datetime value. Clamps every part into its valid range.
    ''' </summary>
    Friend Shared Function CreateDateClamped(ByVal year As Integer, ByVal mon As Integer, ByVal day As Integer, ByVal hour As Int32, ByVal min As Int32, ByVal sec As Int32) As System.DateTime
        On Error Resume Next

        If year < 1 Then year = 1
        If mon < 1 Then mon = 1
        If mon > 12 Then mon = 12
        If day < 1 Then day = 1
        If day > 31 Then day = 31
        ' This check runs after the month is fixed, so the day fits that month's length; in a
        ' non-leap year, month 2 with day 30 gives day 28.
        If day > DateTime.DaysInMonth(year, mon) Then day = DateTime.DaysInMonth(year, mon)
        If hour < 0 Then hour = 0
        If hour > 23 Then hour = 23
        If min < 0 Then min = 0
        If min > 59 Then min = 59
        If sec < 0 Then sec = 0
        If sec > 59 Then sec = 59

        Return New DateTime(year, mon, day, hour, min, sec)

    End Function

    Friend Shared Function AddDays(ByVal input As System.DateTime, ByVal days As Integer) As System.DateTime
        On Error Resume Next
        Return input.AddDays(days)
    End Function

    Friend Shared Function FormatShortDate(ByVal input As System.DateTime) As String
        On Error Resume Next
        Return input.ToShortDateString
    End Function

    ''' <summary>
    ''' Compares two datetimes and returns a value
    ''' </summary>
    ''' <param name="data1">Date 1</param>
    ''' <param name="data2">Date 2</param>
    ''' <returns>0 = date 2 is greater, 1 = dates are equal, 2 = date 1 is greater.</returns>
    Friend Shared Function CompareDates(ByVal data1 As System.DateTime, ByVal data2 As System.DateTime) As Int32
        On Error Resume Next

        ' DateTime.Compare looks only at ticks, so values with different Kind but equal ticks
        ' count as equal.
        Dim value As Integer = DateTime.Compare(data1, data2)

        If value < 0 Then Return 0
        If value = 0 Then Return 1
        Return 2

    End Function

    Private Shared Function ToIntegerOrZero(ByRef dateString As String) As Integer
        Try
            Return CInt(dateString)

        Catch
            Return 0

        End Try
    End Function

End Class
