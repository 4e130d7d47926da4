Option Strict On

Namespace ShopManager.PririNia
    Public Class CDateTime
        ''' <summary>
        ''' Compares only the calendar day, through the short date strings, so the time of day is
        ''' ignored.
        ''' </summary>
        Public Shared Function DateSame(ByVal date1 As Date, ByVal date2 As Date) As Boolean
            Return CBool(date1.ToShortDateString = date2.ToShortDateString)
        End Function

        ''' <summary>
        ''' Builds a year-month-day string using the month's day count and parses it with CDate; for
        ''' example, 2024 and 2 give the 29th. An invalid month makes DaysInMonth throw, and the
        ''' result falls back to CreateDate(1, 1, 1).
        ''' </summary>
        Public Shared Function GetLastDayOfMonth(ByVal iYear As Integer, ByVal iMonth As Integer) As Date

            Try
                Dim iString As String = iYear.ToString + "-" + iMonth.ToString + "-"
                Return CDate(iString & DateTime.DaysInMonth(iYear, iMonth).ToString)
            Catch ex As Exception
                Return CreateDate(1, 1, 1)
            End Try

        End Function

        Public Shared Function GetFirstDayOfMonth(ByVal iYear As Integer, ByVal iMonth As Integer) As Date

            Try
                Return CDate(iYear.ToString + "-" + iMonth.ToString + "-1")
            Catch ex As Exception
                Return CreateDate(1, 1, 1)
            End Try

        End Function

        ''' <summary>
        ''' Parses the year-month-day text with CDate. If parsing fails, it calls itself with 1, 1,
        ''' 1 to produce the fallback date.
        ''' </summary>
        Public Shared Function CreateDate(ByVal iYear As Integer, ByVal iMonth As Integer, ByVal iDay As Integer) As DateTime
            Try
                Return CDate(iYear.ToString + "-" + iMonth.ToString + "-" + iDay.ToString)
            Catch ex As Exception
                Return CreateDate(1, 1, 1)
            End Try
        End Function


        ''' <summary>
        ''' Builds a SQL BETWEEN fragment spanning whole days, from 00:00:00 of the earlier date to
        ''' 23:59:59 of the later one, whichever order the dates are passed in. The dates use the
        ''' current culture's short date pattern and are quoted as strings.
        ''' </summary>
        Public Shared Function GetDateBetween(ByVal fieldName As String, ByVal date1 As Date, ByVal date2 As Date) As String
            Dim dateS, dateE As String
            If date1 > date2 Then
                dateS = date2.ToShortDateString & " 00:00:00"
                dateE = date1.ToShortDateString & " 23:59:59"
            Else
                dateS = date1.ToShortDateString & " 00:00:00"
                dateE = date2.ToShortDateString & " 23:59:59"
            End If
            Return " (" & fieldName & " BETWEEN '" & dateS & "' AND '" & dateE & "') "
        End Function

        ''' <summary>
        ''' Access form of the same range. The dates use the invariant M/d/yyyy pattern inside #
        ''' delimiters, so the text does not depend on the machine's culture; for example, 5 and 1
        ''' March 2024 give field &gt;= #3/1/2024 00:00:00# AND field&lt;= #3/5/2024 23:59:59#.
        ''' </summary>
        Public Shared Function GetAccessDateBetween(ByVal fieldName As String, ByVal date1 As Date, ByVal date2 As Date) As String
            Dim dateS, dateE As String
            If date1 > date2 Then
                dateS = date2.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & " 00:00:00"
                dateE = date1.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & " 23:59:59"
            Else
                dateS = date1.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & " 00:00:00"
                dateE = date2.ToString("M/d/yyyy", Globalization.CultureInfo.InvariantCulture) & " 23:59:59"
            End If
            Return " (" & fieldName & " >= #" & dateS & "# AND " & fieldName & "<= #" & dateE & "#) "
        End Function


        ''' <summary>
        ''' Sets two pickers to a named range, accepting Chinese or English names; any unrecognised
        ''' name sets both pickers to the current moment.
        ''' </summary>
        Public Shared Sub SetDate(ByVal flag As String, ByVal dtp1 As DateTimePicker, ByVal dtp2 As DateTimePicker)

            Dim aDate As DateTime = Now
            Dim iYear As Integer = aDate.Year
            Dim iMonth As Integer = aDate.Month

            Select Case flag
                Case "昨天", "yesterday"
                    ' Only the date moves back one day; the current time of day is kept.
                    dtp1.Value = aDate.AddDays(-1)
                    dtp2.Value = aDate.AddDays(-1)
                Case "本月", "this month"
                    dtp1.Value = GetFirstDayOfMonth(iYear, iMonth)
                    dtp2.Value = GetLastDayOfMonth(iYear, iMonth)
                Case "上月", "last month"
                    ' January rolls back to December of the previous year; for example, January
                    ' 2024 gives December 2023.
                    If iMonth = 1 Then
                        iYear = iYear - 1
                        iMonth = 12
                    Else
                        iMonth = iMonth - 1
                    End If
                    dtp1.Value = GetFirstDayOfMonth(iYear, iMonth)
                    dtp2.Value = GetLastDayOfMonth(iYear, iMonth)
                Case "今年", "this year"
                    dtp1.Value = CreateDate(iYear, 1, 1)
                    dtp2.Value = CreateDate(iYear, 12, 31)
                Case "去年", "上年", "last year"
                    iYear = iYear - 1
                    dtp1.Value = CreateDate(iYear, 1, 1)
                    dtp2.Value = CreateDate(iYear, 12, 31)
                Case Else
                    dtp1.Value = aDate
                    dtp2.Value = aDate
            End Select

        End Sub
    End Class
End Namespace
