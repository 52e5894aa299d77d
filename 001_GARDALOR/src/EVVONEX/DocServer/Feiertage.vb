' Computes holiday dates for a year and tells whether a holiday applies everywhere or in given
' German states. Easter Sunday comes from integer arithmetic on the year. Feiertagsdatum derives
' the movable holidays from it by fixed day offsets; the others are fixed days, or counted back
' from day 25 of December. Bundeslaender values are single bits, so IstFeiertagIn can test several
' states combined with Or.
Namespace EVVONEX.DocServer
Public Class Feiertage
    ''' <summary>
    ''' Each state is a distinct power of two, so blBayern Or blHessen is 2 + 64 = 66 and both bits
    ''' stay testable.
    ''' </summary>
    Public Enum Bundeslaender
        blBadenWuerttemberg = 1
        blBayern = 2
        blBerlin = 4
        blBrandenburg = 8
        blBremen = 16
        blHamburg = 32
        blHessen = 64
        blMecklenburgVorpommern = 128
        blNiedersachsen = 256
        blNordrheinWestfalen = 512
        blRheinlandPfalz = 1024
        blSaarland = 2048
        blSachsen = 4096
        blSachsenAnhalt = 8192
        blSchleswigHolstein = 16384
        blThueringen = 32768
    End Enum

    Public Enum g
        ftNeujahr = 1
        ftErscheinungsfest = 2
        ftKarfreitag = 3
        ftOstersonntag = 4
        ftOstermontag = 5
        ftMaifeiertag = 6
        ftChristiHimmelfahrt = 7
        ftPfingstmontag = 8
        ftFronleichnam = 9
        ftMariaeHimmelfahrt = 10
        ftTagDerEinheit = 11
        ftReformationstag = 12
        ftAllerheiligen = 13
        ftBussUndBettag = 14
        ftWeihnachtsfeiertag1 = 15
        ftWeihnachtsfeiertag2 = 16
        ftFrauentag = 17
    End Enum

    Public Shared Function Banktag(ByVal Jahr As Single, ByVal Monat As Single, ByVal X As Single) As Date

    End Function

    ''' <summary>
    ''' Separate Easter Sunday calculation from the century c, the value d = Jahr Mod 19 and e. Days
    ''' count from the start of March, and DateSerial rolls anything above 31 into April, so n + b =
    ''' 35 lands on day 4 of April.
    ''' </summary>
    Public Shared Function OsterSonntagArsTechnica(ByVal Jahr As Integer) As Date

        Dim c As Integer = CInt(Jahr \ 100)
        Dim x As Integer = 15 + (3 * c + 3) \ 4 - (8 * c + 13) \ 25
        Dim y As Integer
        Dim d As Integer
        Dim e As Integer
        Dim m As Integer
        Dim n As Integer
        Dim j As Integer = 2 - (3 * c + 3) \ 4

        d = Jahr Mod 19
        'd is metonic cycle
        e = (19 * d + x) Mod 30
        'e is epact
        m = e \ 29 + (e \ 28 - e \ 29) * (d \ 11)
        n = 21 + e - m

        y = 7 - (Jahr + Jahr \ 4 + j) Mod 7

        ' b is always 1 to 7, so the result falls strictly after day n.
        Dim b As Integer = 7 - (n - y) Mod 7

        Return DateSerial(Jahr, 3, n + b)
    End Function

    ' Berechung des Osterdatums
    Public Shared Function Ostersonntag(Optional ByVal Jahr As Integer = 0) As Date
        ' Year 0 means the current year from the local clock.
        If Jahr = 0 Then Jahr = Year(Now)

        Dim a As Integer = Jahr Mod 19
        Dim step1 As Integer = Jahr \ 100
        Dim step2 As Integer = (13 + 8 * step1) \ 25 - 2
        Dim step3 As Integer = step1 - Jahr \ 400 - 2
        Dim M As Integer = (15 - step2 + step3) Mod 30
        Dim step4 As Integer = ((19 * (Jahr Mod 19)) + M) Mod 30

        ' Same exceptions as the m term above: 29 always becomes 28, and 28 becomes 27 only when a
        ' is above 10.
        If step4 = 28 Then
            If a > 10 Then step4 = 27
        ElseIf step4 = 29 Then
            step4 = 28
        End If

        Dim N As Integer = (step3 + 6 * step4 + 2 * (Jahr Mod 4) + 4 * (Jahr Mod 7) + 6) Mod 7

        ' Example: a = 10 and M = 24 give step4 = 214 Mod 30 = 4; with N = 5, Tag is 31, the last
        ' day of March.
        Dim Tag As Integer = step4 + N + 22

        Return DateSerial(Jahr, 3, Tag)


    End Function

    ''' <summary>
    ''' Movable holidays are day offsets from Ostersonntag: -2, +1, +39, +50 and +60. A value
    ''' outside the enum matches no case and yields the default Date.
    ''' </summary>
    Public Shared Function Feiertagsdatum(ByVal Feiertag As g, Optional ByVal Jahr As Integer = 0) As Date
        If Jahr = 0 Then Jahr = Year(Now)

        Select Case Feiertag
            Case g.ftNeujahr
                Return DateSerial(Jahr, 1, 1)
            Case g.ftErscheinungsfest
                ' auch Dreikönigstag
                Return DateSerial(Jahr, 1, 6)
            Case g.ftKarfreitag
                Return DateAdd("d", -2, Ostersonntag(Jahr))
            Case g.ftOstersonntag
                Return Ostersonntag(Jahr)
            Case g.ftOstermontag
                Return DateAdd("d", 1, Ostersonntag(Jahr))
            Case g.ftMaifeiertag
                Return DateSerial(Jahr, 5, 1)
            Case g.ftChristiHimmelfahrt
                Return DateAdd("d", 39, Ostersonntag(Jahr))
            Case g.ftPfingstmontag
                Return DateAdd("d", 50, Ostersonntag(Jahr))
            Case g.ftFronleichnam
                Return DateAdd("d", 60, Ostersonntag(Jahr))
            Case g.ftMariaeHimmelfahrt
                Return DateSerial(Jahr, 8, 15)
            Case g.ftTagDerEinheit
                Return DateSerial(Jahr, 10, 3)
            Case g.ftReformationstag
                Return DateSerial(Jahr, 10, 31)
            Case g.ftAllerheiligen
                Return DateSerial(Jahr, 11, 1)
            Case g.ftBussUndBettag
                ' Weekday with vbMonday runs from 1 (Monday) to 7 (Sunday), so subtracting it
                ' reaches the Sunday before Christmas, and 32 more days back land on a Wednesday.
                ' Christmas on a Monday gives 33 days back, day 22 of November.
                Return DateAdd(DateInterval.Day, -Weekday(DateSerial(Jahr, 12, 25), vbMonday) - 28 - 4, DateSerial(Jahr, 12, 25))
            Case g.ftWeihnachtsfeiertag1
                Return DateSerial(Jahr, 12, 25)
            Case g.ftWeihnachtsfeiertag2
                Return DateSerial(Jahr, 12, 26)
            Case g.ftFrauentag
                Return DateSerial(Jahr, 3, 8)
        End Select
    End Function

    Public Function Bundeslandname(ByVal Bundesland As Bundeslaender) As String
        Select Case Bundesland
            Case Bundeslaender.blBadenWuerttemberg : Return "Baden-Württemberg"
            Case Bundeslaender.blBayern : Return "Bayern"
            Case Bundeslaender.blBerlin : Return "Berlin"
            Case Bundeslaender.blBrandenburg : Return "Brandenburg"
            Case Bundeslaender.blBremen : Return "Bremen"
            Case Bundeslaender.blHamburg : Return "Hamburg"
            Case Bundeslaender.blHessen : Return "Hessen"
            Case Bundeslaender.blMecklenburgVorpommern : Return "Mecklenburg-Vorpommern"
            Case Bundeslaender.blNiedersachsen : Return "Niedersachsen"
            Case Bundeslaender.blNordrheinWestfalen : Return "Nordrhein-Westfalen"
            Case Bundeslaender.blRheinlandPfalz : Return "Rheinland-Pfalz"
            Case Bundeslaender.blSaarland : Return "Saarland"
            Case Bundeslaender.blSachsen : Return "Sachsen"
            Case Bundeslaender.blSachsenAnhalt : Return "Sachsen-Anhalt"
            Case Bundeslaender.blSchleswigHolstein : Return "Schleswig-Holstein"
            Case Bundeslaender.blThueringen : Return "Thüringen"
            Case Else
                Return "Unbekanntes Bundesland"
        End Select
    End Function

    ''' <summary>
    ''' With no state, only the nationwide holidays in the first list return True. With a state
    ''' value, regional holidays return True only if every bit of Bundesland lies in the holiday's
    ''' mask. Example: 66 (Bayern and Hessen) passes for Fronleichnam, but for Allerheiligen 66 And
    ''' mask is 2, so False.
    ''' </summary>
    Public Function IstFeiertagIn(ByVal Feiertag As g, Optional ByVal Bundesland As Feiertage.Bundeslaender = 0) As Boolean
        Select Case Feiertag
            Case Feiertage.g.ftNeujahr, Feiertage.g.ftKarfreitag, Feiertage.g.ftOstersonntag, Feiertage.g.ftOstermontag, _
                 Feiertage.g.ftMaifeiertag, Feiertage.g.ftChristiHimmelfahrt, Feiertage.g.ftPfingstmontag, Feiertage.g.ftTagDerEinheit, _
                 Feiertage.g.ftWeihnachtsfeiertag1, Feiertage.g.ftWeihnachtsfeiertag2
                IstFeiertagIn = True
        End Select

        If Not Bundesland = 0 Then
            Select Case Feiertag
                ' An empty case: these holidays, and nationwide ones matching no case here, keep
                ' the True set above.
                Case Feiertage.g.ftTagDerEinheit, Feiertage.g.ftWeihnachtsfeiertag1, Feiertage.g.ftWeihnachtsfeiertag2
                Case Feiertage.g.ftErscheinungsfest
                    Return Bundesland = (Bundesland And (Feiertage.Bundeslaender.blBadenWuerttemberg Or Feiertage.Bundeslaender.blBayern Or Feiertage.Bundeslaender.blSachsenAnhalt))
                Case Feiertage.g.ftFronleichnam
                    Return Bundesland = (Bundesland And (Feiertage.Bundeslaender.blBadenWuerttemberg Or Feiertage.Bundeslaender.blBayern Or Feiertage.Bundeslaender.blHessen Or Feiertage.Bundeslaender.blNordrheinWestfalen Or Feiertage.Bundeslaender.blRheinlandPfalz Or Feiertage.Bundeslaender.blSaarland))
                Case Feiertage.g.ftMariaeHimmelfahrt
                    Return Bundesland = (Bundesland And Feiertage.Bundeslaender.blSaarland)
                Case Feiertage.g.ftReformationstag
                    Return Bundesland = (Bundesland And (Feiertage.Bundeslaender.blBrandenburg Or Feiertage.Bundeslaender.blMecklenburgVorpommern _
                    Or Feiertage.Bundeslaender.blSachsen Or Feiertage.Bundeslaender.blSachsenAnhalt Or Feiertage.Bundeslaender.blThueringen _
                    Or Feiertage.Bundeslaender.blBremen Or Feiertage.Bundeslaender.blHamburg Or Feiertage.Bundeslaender.blNiedersachsen _
                    Or Feiertage.Bundeslaender.blSchleswigHolstein))

                Case Feiertage.g.ftAllerheiligen
                    Return Bundesland = (Bundesland And (Feiertage.Bundeslaender.blBadenWuerttemberg Or Feiertage.Bundeslaender.blBayern _
                    Or Feiertage.Bundeslaender.blNordrheinWestfalen Or Feiertage.Bundeslaender.blRheinlandPfalz Or Feiertage.Bundeslaender.blSaarland))
                Case Feiertage.g.ftBussUndBettag
                    Return Bundesland = (Bundesland And Feiertage.Bundeslaender.blSachsen)

                Case Feiertage.g.ftFrauentag
                    Return Bundesland = (Bundesland And Feiertage.Bundeslaender.blBerlin)

            End Select
        End If


    End Function

End Class
End Namespace
