''' <summary>
''' Computes RVG fee amounts from a dispute value. RvgGebuehr picks a multiplier from
''' RvgGebuehrFaktor by fee kind and instance, and RVG_Gebuehren turns value, table version and
''' multiplier into a rounded amount using that version's sorted matrix. The tables come from the
''' base class through LoadTables("RVG") in the constructor, and Instance lazily creates and caches
''' a shared object. RvgGebuehrenText formats the same factor and amount as one line of text, and
''' the expense flat rate skips the table and returns its factor directly as the amount.
''' </summary>
Public Class RVG
    Inherits RVG_GKG_Base

    Public Sub New()
        ' The constructor fills TabelleVersionen and TabelleVersionNachDatum; RVG_Gebuehren
        ' returns 0 for every call if nothing was loaded here.
        LoadTables("RVG")
        Checktables()
    End Sub
#Region "Tabellendaten"

    Private Sub Checktables()
        If TabelleVersionen.Count < 3 Then
            For Each Tabelle In TabelleVersionen
                For Each Matrix In Tabelle.Value.matrix

                Next
            Next
        End If
    End Sub


    ''' <summary>
    ''' Cached object returned by Instance; New is public, so callers can still build further
    ''' independent objects, each loading its own tables.
    ''' </summary>
    Private Shared _instance As RVG = Nothing
    Public Shared ReadOnly Property Instance() As RVG
        Get
            ' Created on first access only; later calls return the same object with the tables
            ' already loaded.
            If _instance Is Nothing Then
                _instance = New RVG
            End If
            Return _instance
        End Get
    End Property
    Public Sub Save()
    End Sub

    ''' <summary>
    ''' The numbers matter: RvgGebuehrenText prints ErsteInstanz to DritteInstanz (3 to 5) as 1 to 3
    ''' by subtracting 3 and adding 1, while values below 3 are printed as their raw number, e.g.
    ''' Mahnbescheid as "1. Instanz".
    ''' </summary>
    Public Enum InstanzEnum
        Aussergerichtlich = 0
        Mahnbescheid = 1
        Vollstreckungsbescheid = 2
        ErsteInstanz = 3
        ZweiteInstanz = 4
        DritteInstanz = 5
    End Enum

    ''' <summary>
    ''' The numeric values are not in declaration order, and ToString of the member name is printed
    ''' in RvgGebuehrenText. VerfahrensGebuehr05, Geschäftsgebühr13, Geschäftsgebühr15,
    ''' AnrechnungTerminsgebühr, AnwaltsVergütung and Umsatzsteuer have no case in RvgGebuehrFaktor,
    ''' so they get factor 0 and RVG_Gebuehren returns the version's minimum fee for them.
    ''' </summary>
    Public Enum WelcheGebuehrEnum
        AnrechnungTerminsgebühr = 10
        AnrechnungVerfahrensgebühr = 9
        AnrechnungGeschäftsgebühr = 8
        ErhöhungsGebühr = 7
        Geschäftsgebühr15 = 6
        Geschäftsgebühr13 = 5
        Geschäftsgebühr = 4
        VerfahrensGebuehr05 = 3
        VerfahrensGebuehr = 1
        TerminsGebuehr = 2
        Auslagenpauschale = 0
        EinigungsGebühr = 11
        AnwaltsVergütung = 12
        Umsatzsteuer = 13
    End Enum


    ''' <summary>
    ''' Looks up a table version by key, derives the base fee from its sorted matrix, scales it by
    ''' Faktor, rounds to cents and raises the result to the version's minimum fee.
    ''' </summary>
    Public Function RVG_Gebuehren(Streitwert As Double, Version As Integer, Faktor As Decimal) As Double
        Dim _wert As Double = 0
        ' The range check treats versions as numbered 0 to Count - 1; a negative or too large
        ' Version, or an empty table list, returns 0 instead of the minimum fee.
        If Version < 0 OrElse Version > TabelleVersionen.Count - 1 OrElse TabelleVersionen.Count <= 0 Then
            Return 0
        End If

        ' A Version inside the range but absent as a key falls back to the lowest key of the
        ' sorted list.
        If Not TabelleVersionen.ContainsKey(Version) Then
            Version = TabelleVersionen.First.Key
        End If

        Dim akt_Version = TabelleVersionen(Version)
        Dim matrix = akt_Version.sorted_matrix

        ' Berechnung.EinfacheGebühr gets the base amount from the value and sorted_matrix; the
        ' next step multiplies by Faktor and rounds to two places with midpoints away from zero,
        ' and the added 0.0001 pushes a product stored just below a half cent over it, e.g. 26.975
        ' becomes 26.9751 and rounds to 26.98.
        _wert = Berechnung.EinfacheGebühr(Streitwert, matrix)
        'Gebührenfreier Gebührenabstand: ergibt Gebühr x Faktor  kaufmännisch runden
        _wert = Math.Round(_wert * Faktor + 0.0001, 2, MidpointRounding.AwayFromZero) 'ohne   + _GebührenAbstand

        'auf mindestgebühr anheben
        If _wert < akt_Version.mindest_gebuehr Then
            ' This also applies when Faktor is 0: the rounded product is 0.00, so the amount
            ' becomes mindest_gebuehr whenever that is above zero.
            _wert = akt_Version.mindest_gebuehr
        End If
        Return _wert
    End Function

    Private Shared Function CreateRvg2004() As List(Of GebuehrenMatrix)
        Dim result As New List(Of GebuehrenMatrix) From {
                New GebuehrenMatrix With {.SchwellWert = 300, .StartGebuehr = 25, .Schrittweite = 0, .Erhoehung = 0},
                    New GebuehrenMatrix With {.SchwellWert = 1500, .StartGebuehr = 0, .Schrittweite = 300, .Erhoehung = 20},
                    New GebuehrenMatrix With {.SchwellWert = 5000, .StartGebuehr = 0, .Schrittweite = 500, .Erhoehung = 28},
                    New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 37},
                    New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 40},
                    New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 72},
                    New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 77},
                    New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 118},
                    New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 150}
                    }
        Return result
    End Function
    Private Shared Function CreateRvg2013() As List(Of GebuehrenMatrix)
        Dim result As New List(Of GebuehrenMatrix) From {New GebuehrenMatrix With {.SchwellWert = 500, .StartGebuehr = 45, .Schrittweite = 0, .Erhoehung = 0},
                                New GebuehrenMatrix With {.SchwellWert = 2000, .StartGebuehr = 0, .Schrittweite = 500, .Erhoehung = 35},
                                New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 51},
                                New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 46},
                                New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 75},
                                New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 85},
                                New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 120},
                                New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 150}}
        Return result
    End Function
    Private Shared Function CreateRvg2021() As List(Of GebuehrenMatrix)
        Dim result As New List(Of GebuehrenMatrix) From {
                new GebuehrenMatrix With {  .SchwellWert =        500 ,.StartGebuehr =  49 ,.Schrittweite =     0 ,.Erhoehung =  0},
                new GebuehrenMatrix With {  .SchwellWert =      2000 ,.StartGebuehr =   0 ,.Schrittweite =   500 ,.Erhoehung = 39},
                new GebuehrenMatrix With {  .SchwellWert =     10000 ,.StartGebuehr =   0 ,.Schrittweite =  1000 ,.Erhoehung = 56},
                new GebuehrenMatrix With {  .SchwellWert =     25000 ,.StartGebuehr =   0 ,.Schrittweite =  3000 ,.Erhoehung = 52},
                new GebuehrenMatrix With {  .SchwellWert =     50000 ,.StartGebuehr =   0 ,.Schrittweite =  5000 ,.Erhoehung = 81},
                new GebuehrenMatrix With {  .SchwellWert =    200000 ,.StartGebuehr =   0 ,.Schrittweite = 15000 ,.Erhoehung = 94},
                new GebuehrenMatrix With {  .SchwellWert =    500000 ,.StartGebuehr =   0 ,.Schrittweite = 30000 ,.Erhoehung =132},
                new GebuehrenMatrix With {  .SchwellWert =    999999999999 ,.StartGebuehr =  0 ,.Schrittweite = 50000 ,.Erhoehung =165}
                        }
        Return result
    End Function

    Private Shared Function CreateRvg2025() As List(Of GebuehrenMatrix)
        Dim result As New List(Of GebuehrenMatrix) From {
                new GebuehrenMatrix With {  .SchwellWert =        500 ,.StartGebuehr =  51.5 ,.Schrittweite =     0 ,.Erhoehung =  0},
                new GebuehrenMatrix With {  .SchwellWert =      2000 ,.StartGebuehr =   0 ,.Schrittweite =   500 ,.Erhoehung = 41.5},
                new GebuehrenMatrix With {  .SchwellWert =     10000 ,.StartGebuehr =   0 ,.Schrittweite =  1000 ,.Erhoehung = 59.5},
                new GebuehrenMatrix With {  .SchwellWert =     25000 ,.StartGebuehr =   0 ,.Schrittweite =  3000 ,.Erhoehung = 55},
                new GebuehrenMatrix With {  .SchwellWert =     50000 ,.StartGebuehr =   0 ,.Schrittweite =  5000 ,.Erhoehung = 86},
                new GebuehrenMatrix With {  .SchwellWert =    200000 ,.StartGebuehr =   0 ,.Schrittweite = 15000 ,.Erhoehung = 99.5},
                new GebuehrenMatrix With {  .SchwellWert =    500000 ,.StartGebuehr =   0 ,.Schrittweite = 30000 ,.Erhoehung =140},
                new GebuehrenMatrix With {  .SchwellWert =    999999999999 ,.StartGebuehr =  0 ,.Schrittweite = 50000 ,.Erhoehung =175}
                        }
        Return result
    End Function
    'Returns the RVG cost for the given value
    ''' <param name="Streitwert">Gegebenenfalls ermittelter Wert aus der Vorseite</param>
    ''' <param name="GebuehrenArt">In der RA-DB festgeleget Gebührenart</param>
    ''' <param name="Instanz">Erste. 2. oder 3. Instanz</param>
    ''' <param name="Version">Jahr oder Version der Tabelle</param>

    Public Function RvgGebuehr(Streitwert As Double, GebuehrenArt As WelcheGebuehrEnum, Instanz As InstanzEnum, Version As Integer) As Double
        ' The expense flat rate ignores Streitwert and Version: the factor 20 from
        ' RvgGebuehrFaktor is returned as the amount itself.
        If GebuehrenArt = WelcheGebuehrEnum.Auslagenpauschale Then
            Return CDbl(RvgGebuehrFaktor(WelcheGebuehrEnum.Auslagenpauschale, Instanz))
        Else
            ' Every other fee kind goes through the table; the Instanz only selects the
            ' multiplier.
            Return RVG_Gebuehren(Streitwert, Version, RvgGebuehrFaktor(GebuehrenArt, Instanz))
        End If
    End Function
    ''' <summary>
    ''' Builds a display line from the same lookups as RvgGebuehr, which is called again here, so
    ''' text and returned amount always agree.
    ''' </summary>
    Public Function RvgGebuehrenText(Streitwert As Double, GebuehrenArt As WelcheGebuehrEnum, Instanz As InstanzEnum, Version As Integer) As String
        Dim Text As String
        If GebuehrenArt = WelcheGebuehrEnum.Auslagenpauschale Then
            Text = "Auslagenpauschale, " & Format(RvgGebuehr(Streitwert, GebuehrenArt, Instanz, Version), "##0.00 €")
        Else
            ' Example: VerfahrensGebuehr with ZweiteInstanz prints the name, "2. Instanz", factor
            ' 1.6 with one decimal and "-fach = ", then the amount with thousands grouping and two
            ' decimals; Format uses the current culture's separators.
            Text = GebuehrenArt.ToString & " " & If(Instanz >= InstanzEnum.ErsteInstanz, CInt(Instanz - InstanzEnum.ErsteInstanz + 1), CInt(Instanz)) & ". Instanz  " & Format(RvgGebuehrFaktor(GebuehrenArt, Instanz), "#0.0") & "-fach = " & Format(RvgGebuehr(Streitwert, GebuehrenArt, Instanz, Version), "#,##0.00 €")
        End If
        Return Text
    End Function

    ''' <summary>
    ''' Maps fee kind and instance to the multiplier passed to RVG_Gebuehren; Instanz defaults to
    ''' ErsteInstanz, and any fee kind without a case returns 0.
    ''' </summary>
    Public Function RvgGebuehrFaktor(GebuehrenArt As WelcheGebuehrEnum, Optional Instanz As InstanzEnum = InstanzEnum.ErsteInstanz) As Decimal

        Select Case GebuehrenArt
            Case WelcheGebuehrEnum.ErhöhungsGebühr
                Return 0.3D
            ' The business fee is 1.3 only for Aussergerichtlich, Mahnbescheid and
            ' Vollstreckungsbescheid; in the three court instances it is 0, which RVG_Gebuehren
            ' still lifts to the minimum fee.
            Case WelcheGebuehrEnum.Geschäftsgebühr
                Select Case Instanz
                    Case InstanzEnum.ErsteInstanz, InstanzEnum.ZweiteInstanz, InstanzEnum.DritteInstanz
                        Return 0D
                    Case Else
                        Return 1.3D
                End Select
            Case WelcheGebuehrEnum.EinigungsGebühr
                Return 1D
            ' Offset of the business fee: 0.65 for Mahnbescheid, Vollstreckungsbescheid and first
            ' instance, 0.75 for second and third, 0 out of court.
            Case WelcheGebuehrEnum.AnrechnungGeschäftsgebühr
                Select Case Instanz
                    Case InstanzEnum.Mahnbescheid, InstanzEnum.Vollstreckungsbescheid, InstanzEnum.ErsteInstanz
                        Return 0.65D
                    Case InstanzEnum.ZweiteInstanz, InstanzEnum.DritteInstanz
                        Return 0.75D
                    Case Else
                        Return 0.0D
                End Select
            Case WelcheGebuehrEnum.AnrechnungVerfahrensgebühr
                ' Offset of the procedure fee exists only for court instances, rising from 0.5 in
                ' the first to 0.75 in the third.
                Select Case Instanz
                    Case InstanzEnum.ErsteInstanz
                        Return 0.5D
                    Case InstanzEnum.ZweiteInstanz
                        Return 0.65D
                    Case InstanzEnum.DritteInstanz
                        Return 0.75D
                    Case Else
                        Return 0
                End Select

            Case WelcheGebuehrEnum.VerfahrensGebuehr
                ' Procedure fee: 1.0 for Mahnbescheid, 0.5 for Vollstreckungsbescheid, then 1.3,
                ' 1.6 and 2.3 for the first to third instance.
                Select Case Instanz
                    Case InstanzEnum.Mahnbescheid
                        Return 1D
                    Case InstanzEnum.Vollstreckungsbescheid
                        Return 0.5D
                    Case InstanzEnum.ErsteInstanz
                        Return 1.3D
                    Case InstanzEnum.ZweiteInstanz
                        Return 1.6D
                    Case InstanzEnum.DritteInstanz
                        Return 2.3D
                    Case Else
                        Return 0.0D
                End Select

            Case WelcheGebuehrEnum.TerminsGebuehr
                Select Case Instanz
                    Case InstanzEnum.Mahnbescheid, InstanzEnum.Vollstreckungsbescheid
                        'ist Gesamthöhe ohne Abzug der Anrechnung
                        Return 1.2D
                    ' First and second instance share the 1.2 of the dunning stages; only the
                    ' third instance uses 1.5.
                    Case InstanzEnum.ErsteInstanz
                        Return 1.2D
                    Case InstanzEnum.ZweiteInstanz
                        Return 1.2D
                    Case InstanzEnum.DritteInstanz
                        Return 1.5D
                    Case Else
                        Return 0.0D
                End Select
            Case WelcheGebuehrEnum.Auslagenpauschale
                ' Returned as a fixed euro amount by RvgGebuehr, not as a multiplier.
                Return 20D
            Case Else
                Return 0.0D
        End Select
    End Function
#End Region
End Class
