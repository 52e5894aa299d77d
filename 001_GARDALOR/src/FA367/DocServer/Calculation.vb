' Converts a pair of dates into a day count, either as real calendar days (days365) or under a
' 30/360 convention (days360). days360 builds its count from year, month and day differences read
' through the small yy, mm and dd helpers. Testreihe feeds days360 every ordered pair from a fixed
' list of month-end, year-end and February dates, and writes one quoted, comma-separated line per
' pair to a text file on drive C.
Imports System.Math
Imports System.IO
Imports System.DateTime

Namespace FA367.DocServer
Public Class Calculation

    Public Shared Sub Testreihe()
        Dim darr1() As String = New String() {"29.12.1998", "30.12.1998", "31.12.1998", "01.01.1999", _
            "27.02.1999", "28.02.1999", "01.03.1999", "29.03.1999", "30.03.1999", "31.03.1999", "01.04.1999", _
         "30.06.1999", "30.11.1999", "29.12.1999", "30.12.1999", _
            "31.12.1999", "01.01.2000", "30.01.2000", "31.01.2000", "01.02.2000", "27.02.2000", "28.02.2000", _
          "29.02.2000", "01.03.2000", _
            "29.03.2000", "30.03.2000", "31.03.2000", "01.04.2000", "30.06.2000", "01.07.2000", _
         "30.11.2000", "01.12.2000", "31.12.2000", "01.01.2001", "28.02.2001", "01.03.2001"}

        Dim darr = New String() {"28.02.2000", "29.02.2000", "01.03.2000", "31.03.2000"}

        Dim c1, c2 As Integer
        Dim d1, d2 As String
        Dim fso As StreamWriter

        Try
            ' The old file is deleted first, so opening in append mode still starts an empty file;
            ' if this fails, a message is shown and nothing is written.
            If File.Exists("C:\Test360.txt") Then Kill("C:\Test360.txt")
            fso = My.Computer.FileSystem.OpenTextFileWriter("C:\Test360.txt", True)
        Catch ex As Exception
            MsgBox("Problem beim Schreiben der Datei C:\Test360.txt" + vbCrLf + ex.Message)
            Exit Sub
        End Try

        Try
        With fso
            .WriteLine("")
            For c1 = 0 To darr1.Length - 1
                ' c2 starts at c1, so each pair is visited once, and the date check keeps only
                ' pairs whose first date is not later, including each date paired with itself,
                ' which gives 0.
                For c2 = c1 To darr1.Length - 1
                    d1 = darr1(c1) : d2 = darr1(c2)
                    If CDate(d1) <= CDate(d2) Then
                        .WriteLine("""" + d1 + """,""" + d2 + """," + CStr(days360(CDate(d1), CDate(d2))))
                    End If
                Next
            Next
        End With ' fso
        Finally
            fso.Close()
        End Try


    End Sub

#Region "360 tage und 365 tage Berechnung"


    ''' <summary>
    ''' Entspricht der 365-Tage Berechnung
    ''' </summary>
    Public Shared Function days365(ByVal date1 As Date, ByVal date2 As Date) As Long
        Dim res As Long

        ' Counts actual calendar days and is negative when date2 is earlier. The time of day is
        ' dropped, so a posting shown at 18:00 or 23:59:59 still counts its whole day. The week
        ' arguments have no effect on the Day interval.
        res = DateDiff(DateInterval.Day, date1.Date, date2.Date, FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)

        Return res

    End Function

    ''' <summary>
    ''' zeitberechnung zu finanzmathematischen zwecken 30/360
    ''' </summary>
    Public Shared Function days360(ByVal date1 As Date, ByVal date2 As Date) As Long

        Dim nd1, nd2 As Date
        ' A start on the 31st counts as the 30th, and a 31st in date2 also becomes the 30th,
        ' whatever day date1 has.
        If dd(date1) = 31 Then nd1 = DateAdd(DateInterval.Day, -1, date1) Else nd1 = date1
        If dd(date2) = 31 Then
            If dd(date1) >= 30 Then nd2 = DateAdd(DateInterval.Day, -1, date2) Else nd2 = DateAdd(DateInterval.Day, -1, date2)
        Else
            nd2 = date2
        End If

        Dim dy, dm, ddiff As Integer

        dy = yy(nd2) - DateAndTime.Year(nd1)
        dm = mm(nd2) - mm(nd1)
        ddiff = dd(nd2) - dd(nd1)

        ' Example: start on day 31 of month 1, end on day 1 of month 3 of the same year. nd1 is
        ' day 30, so dy = 0, dm = 2, ddiff = 1 - 30 = -29, and the result is 60 - 29 = 31; the
        ' time of day plays no part.
        days360 = 360 * dy + 30 * dm + ddiff

    End Function

    Private Shared Function yy(ByVal pDate As Date) As Integer
        yy = DateAndTime.Year(pDate)
    End Function

    Private Shared Function mm(ByVal pDate As Date) As Integer
        mm = DateAndTime.Month(pDate)
    End Function

    Private Shared Function dd(ByVal pDate As Date) As Integer
        dd = DateAndTime.Day(pDate)
    End Function

    ''' <summary>
    ''' True only for the 28th in a common year or the 29th in a leap year, because DaysInMonth
    ''' gives February's length for that year.
    ''' </summary>
    Private Shared Function isLastFebruaryDay(pDate As Date) As Boolean
        If Not mm(pDate) = 2 Then Return False
        If Not dd(pDate) >= 28 Then Return False
        If dd(pDate) = Date.DaysInMonth(yy(pDate), mm(pDate)) Then Return True
        Return False
    End Function
#End Region

End Class
End Namespace
