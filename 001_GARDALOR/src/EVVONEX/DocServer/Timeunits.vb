' Offers time-interval choices for list binding and converts between DateInterval values,
' two-letter scale codes and German display texts. Two shared DataTables are built together on the
' first read of either table property. Each row holds an interval plus the display name and scale
' code produced by the conversion functions below. DisplayMember and ValueMember give a bound
' control its column names. The other functions add intervals to dates and build repetition texts
' such as "Alle 3 Monate".
Namespace EVVONEX.DocServer
Public Class TimeUnits


    Private Shared _DT As DataTable
    Private Shared _DTmonthly As DataTable
    Private Const DisplayName As String = "DisplayName"
    Private Const SqlScaleShortName As String = "SqlScale"
    Private Const ValueName As String = "DateInterval"
    ''' <summary>
    ''' Set only after both tables are filled; while it is False the table properties call
    ''' Initialize.
    ''' </summary>
    Private Shared initialized As Boolean = False


    ''' <summary>
    ''' Builds both tables with identical columns; rows run from the shortest interval to the
    ''' longest, and the monthly table starts at Month.
    ''' </summary>
    Private Shared Sub Initialize()

        _DT = New DataTable
        _DTmonthly = New DataTable

        With _DT
            With .Columns
                .Add(ValueName, GetType(DateInterval))
                .Add(DisplayName, GetType(String))
                .Add(SqlScaleShortName, GetType(String))
            End With

            With .Rows
                .Add(GetNewRow(DateInterval.Day, _DT))
                .Add(GetNewRow(DateInterval.WeekOfYear, _DT))
                .Add(GetNewRow(DateInterval.Month, _DT))
                .Add(GetNewRow(DateInterval.Quarter, _DT))
                .Add(GetNewRow(DateInterval.Year, _DT))
            End With
        End With

        With _DTmonthly
            With .Columns
                .Add(ValueName, GetType(DateInterval))
                .Add(DisplayName, GetType(String))
                .Add(SqlScaleShortName, GetType(String))
            End With

            With .Rows
                .Add(GetNewRow(DateInterval.Month, _DTmonthly))
                .Add(GetNewRow(DateInterval.Quarter, _DTmonthly))
                .Add(GetNewRow(DateInterval.Year, _DTmonthly))
            End With
        End With

        initialized = True
    End Sub

    ''' <summary>
    ''' The row is created from the table it will join, which is why that table is passed in; the
    ''' caller still adds it to Rows.
    ''' </summary>
    Private Shared Function GetNewRow(ByVal interval As DateInterval, ByVal dt As DataTable) As DataRow
        Dim nr As DataRow = dt.NewRow

        nr(ValueName) = interval
        nr(DisplayName) = DateIntervalToDisplayName(interval)
        nr(SqlScaleShortName) = DateIntervalToSqlScale(interval)

        Return nr
    End Function

    Public Shared ReadOnly Property DataTable As DataTable
        Get
            If Not initialized Then Initialize()
            Return _DT
        End Get
    End Property
    Public Shared ReadOnly Property DataTableMonthly As DataTable
        Get
            If Not initialized Then Initialize()
            Return _DTmonthly
        End Get
    End Property
    ''' <summary>
    ''' DisplayMember names the column with the plural German text; ValueMember names the
    ''' DateInterval column.
    ''' </summary>
    Public Shared ReadOnly Property DisplayMember As String
        Get
            Return DisplayName
        End Get
    End Property
    Public Shared ReadOnly Property ValueMember As String
        Get
            Return ValueName
        End Get
    End Property


    Public Shared Function GetNextEventDate(ByVal StartDate As Date, ByVal Units As Integer, ByVal Scale As Microsoft.VisualBasic.DateInterval) As Date
        ' Month-based steps clamp to the month's end, so one month after day 31 of January gives
        ' the last day of February.
        Return DateAdd(Scale, Units, StartDate)
    End Function

    ''' <summary>
    ''' Inverse of DateIntervalToSqlScale for its eight codes; any other text returns Weekday, which
    ''' DateIntervalToSqlScale turns into the empty string.
    ''' </summary>
    Public Shared Function SqlScaleToDateInterval(sqlScale As String) As DateInterval
        Select Case sqlScale
            Case "yy"
                Return DateInterval.Year
            Case "qq"
                Return DateInterval.Quarter
            Case "mm"
                Return DateInterval.Month
            Case "ww"
                Return DateInterval.WeekOfYear
            Case "dd"
                Return DateInterval.Day
            Case "hh"
                Return DateInterval.Hour
            Case "mi"
                Return DateInterval.Minute
            Case "ss"
                Return DateInterval.Second
            Case Else
                Return DateInterval.Weekday
        End Select
    End Function
    Public Shared Function DateIntervalToSqlScale(ByVal interval As DateInterval) As String
        Select Case interval
            Case DateInterval.Year
                Return "yy"
            Case DateInterval.Quarter
                Return "qq"
            Case DateInterval.Month
                Return "mm"
            Case DateInterval.WeekOfYear
                Return "ww"
            Case DateInterval.Day
                Return "dd"
            Case DateInterval.Hour
                Return "hh"
            Case DateInterval.Minute
                Return "mi"
            Case DateInterval.Second
                Return "ss"
            Case Else
                Return ""
        End Select
    End Function


    Public Shared Function RepititionCycleListDisplay(rep As Repitition) As String
        ' Zero or negative cycle units count as one-off and show "einmalig"; otherwise the plural
        ' name of the cycle.
        If rep.CycleUnits > 0 Then
            Return DateIntervalToDisplayName(rep.Cycle)
        Else
            Return "einmalig"
        End If
    End Function


    Public Shared Function DateIntervalToDisplayName(ByVal interval As DateInterval) As String
        Select Case interval
            Case DateInterval.Year : Return "Jahre"
            Case DateInterval.Quarter : Return "Quartale"
            Case DateInterval.Month : Return "Monate"
            Case DateInterval.WeekOfYear : Return "Wochen"
            Case DateInterval.Day : Return "Tage"
            Case DateInterval.Hour : Return "Stunden"
            Case DateInterval.Minute : Return "Minuten"
            Case DateInterval.Second : Return "Sekunden"
            Case Else
                Return ""
        End Select

    End Function

    Public Shared Function DateIntervalToDisplayNameEverySingle(ByVal interval As DateInterval) As String
        Select Case interval
            Case DateInterval.Year : Return "Jedes Jahr"
            Case DateInterval.Quarter : Return "Jedes Quartal"
            Case DateInterval.Month : Return "Jeden Monat"
            Case DateInterval.WeekOfYear : Return "Jede Woche"
            Case DateInterval.Day : Return "Jeden Tag"
            Case DateInterval.Hour : Return "Jede Stunde"
            Case DateInterval.Minute : Return "Jede Minute"
            Case DateInterval.Second : Return "Jede Sekunde"
            Case Else
                Return ""
        End Select

    End Function

    ''' <summary>
    ''' Non-positive counts give the empty string and 1 gives the singular phrase. Larger counts
    ''' give "Alle", the number and the plural, e.g. 3 and Month give "Alle 3 Monate".
    ''' </summary>
    Public Shared Function EveryXScales(ByVal Number As Integer, ByVal interval As DateInterval) As String
        If Number <= 0 Then Return ""

        If Number = 1 Then Return DateIntervalToDisplayNameEverySingle(interval)

        Return "Alle " & CStr(Number) & " " & DateIntervalToDisplayName(interval)
    End Function

    Public Shared Function ClearDateOnly(ByVal dDate As Date) As Date
        ' Drops the time of day by formatting only the date part and parsing that text back with
        ' CDate.
        Return CDate(Format(dDate, "yyyy-MM-dd"))
    End Function

End Class
End Namespace
