''' <summary>
''' Computes court fees for a dispute value from versioned fee tables that the base class loads in
''' the constructor. The fee is scaled by a multiplier, rounded to cents and raised to a minimum.
''' Instance exposes one shared object, built on first access, so the tables load once. The
''' CreateGKG_* functions each return a fixed list of GebuehrenMatrix rows for one table generation,
''' giving threshold, start fee, step width and increase per row. GKG_Kosten reads the loaded
''' TabelleVersionen, not these lists.
''' </summary>
Public Class GKG : Inherits RVG_GKG_Base

    Public Sub New()
        ' Loads the GKG tables through the base class before any fee is computed; while
        ' TabelleVersionen stays empty, GKG_Kosten returns 0.
        LoadTables("GKG")
    End Sub

    ''' <summary>
    ''' maximal 25 nach (GKG Hauptsacheverfahren) Anlage 1
    ''' </summary>
    ''' <param name="Streitwert"></param>
    ''' <param name="Version"></param>
    ''' <returns></returns>
    Public Function GKG_Kosten(Streitwert As Double, Version As Integer, Anzahl As Decimal, Instanz As RVG.InstanzEnum) As Double
        'KV6110 wird dopelt so stack berechnet wie die normalen Gebühren, ansonsten analog RVG_Gebühren
        'Siehe GKG (ab 01.01.2014) Anl. 1
        Dim Kosten As Double = 0
        ' Version must lie between 0 and the number of loaded versions, and at least one table
        ' must exist. Otherwise nothing is looked up and 0 is returned with no minimum applied.
        ' With versions keyed 1 and 2, Version 0 passes this check but is no key, so it takes the
        ' fallback below.
        If Version >= 0 AndAlso Version <= TabelleVersionen.Count AndAlso TabelleVersionen.Count > 0 Then
            If Not TabelleVersionen.ContainsKey(Version) Then
                ' An in-range number that is not a key uses the first entry of TabelleVersionen.
                Version = TabelleVersionen.First.Key
            End If
            Dim TabelleVersion = TabelleVersionen.Item(Version)
            Dim values As SortedList(Of Decimal, Api.api_GebuehrenMatrix) = TabelleVersion.sorted_matrix
            ' Berechnung.EinfacheGebühr derives the single base fee for the dispute value from
            ' this version's sorted rows.
            Kosten = Berechnung.EinfacheGebühr(Streitwert, values)
            ' Scales by the multiplier, then adds 0.0049 before rounding to cents, so most
            ' fractional cents round up. For example, 38.123 becomes 38.1279 and then 38.13, where
            ' plain rounding gives 38.12. Math.Round uses banker's rounding at exact midpoints.
            Kosten = Math.Round(Kosten * Convert.ToDouble(Anzahl) + 0.0049, 2)
            ' sichern Minnimum KG / AG (nur die halbe Gebühr)
            If Instanz = RVG.InstanzEnum.Mahnbescheid AndAlso
                Convert.ToDouble(Anzahl) = 0.5 Then
                ' A Mahnbescheid at multiplier 0.5 takes its floor from the table's own
                ' mindest_gebuehr instead of the fixed 15.
                If Kosten < TabelleVersion.mindest_gebuehr Then
                    Kosten = TabelleVersion.mindest_gebuehr
                End If
            ElseIf Kosten < 15 Then
                ' Every other result is raised to at least 15, including multiplier 0: 0 plus
                ' 0.0049 rounds to 0.00 and then becomes 15.
                Kosten = 15
            End If
        End If

        Return Kosten
    End Function

    Private Shared _instance As GKG
    ''' <summary>
    ''' The first read builds the object and loads its tables; later reads return that same object.
    ''' </summary>
    Public Shared ReadOnly Property Instance As GKG
        Get
            If _instance Is Nothing Then
                _instance = New GKG
            End If
            Return _instance
        End Get
    End Property
    ''' <summary>
    ''' GKG mit Streitwertbereich von 0 - 999999999999 €
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function CreateGKG_2025() As List(Of GebuehrenMatrix)

        ' Rows ascend by SchwellWert. The first two carry StartGebuehr 40, and later rows give
        ' only step width and increase. The last threshold closes the range named in the summary.
        Return New List(Of GebuehrenMatrix) From {
            New GebuehrenMatrix With {.SchwellWert = 500, .StartGebuehr = 40, .Schrittweite = 0, .Erhoehung = 0},
            New GebuehrenMatrix With {.SchwellWert = 2000, .StartGebuehr = 40, .Schrittweite = 500, .Erhoehung = 21},
            New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 22.5},
            New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 30.5},
            New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 40.5},
            New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 140},
            New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 210},
            New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 210}
        }
    End Function
    ''' <summary>
    ''' GKG mit Streitwertbereich von 0 - 999999999999 €
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function CreateGKG_2021() As List(Of GebuehrenMatrix)

        ' Same layout as the 2025 table, with start fee 38 and smaller increases; the last two
        ' rows share increase 198.
        Return New List(Of GebuehrenMatrix) From {
            New GebuehrenMatrix With {.SchwellWert = 500, .StartGebuehr = 38, .Schrittweite = 0, .Erhoehung = 0},
            New GebuehrenMatrix With {.SchwellWert = 2000, .StartGebuehr = 38, .Schrittweite = 500, .Erhoehung = 20},
            New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 21},
            New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 29},
            New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 38},
            New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 132},
            New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 198},
            New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 198}
        }
    End Function

    ''' <summary>
    ''' GKG mit Streitwertbereich von 0 - 999999999999 €
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function CreateGKG_2014() As List(Of GebuehrenMatrix)

        ' Same layout with start fee 35; here the final row's increase of 180 differs from the 179
        ' before it.
        Return New List(Of GebuehrenMatrix) From {
            New GebuehrenMatrix With {.SchwellWert = 500, .StartGebuehr = 35, .Schrittweite = 0, .Erhoehung = 0},
            New GebuehrenMatrix With {.SchwellWert = 2000, .StartGebuehr = 35, .Schrittweite = 500, .Erhoehung = 18},
            New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 19},
            New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 26},
            New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 35},
            New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 120},
            New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 179},
            New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 180}
        }
    End Function

    ''' <summary>
    ''' GKG mit Streitwertbereich von 0 - 999999999999 €
    ''' </summary>
    ''' <remarks></remarks>
    Public Shared Function CreateGKG_2004() As List(Of GebuehrenMatrix)

        ' Nine rows instead of eight: the first threshold is 300, and only the first row carries a
        ' start fee.
        Return New List(Of GebuehrenMatrix) From {
            New GebuehrenMatrix With {.SchwellWert = 300, .StartGebuehr = 25, .Schrittweite = 0, .Erhoehung = 0},
            New GebuehrenMatrix With {.SchwellWert = 1500, .StartGebuehr = 0, .Schrittweite = 300, .Erhoehung = 10},
            New GebuehrenMatrix With {.SchwellWert = 5000, .StartGebuehr = 0, .Schrittweite = 500, .Erhoehung = 8},
            New GebuehrenMatrix With {.SchwellWert = 10000, .StartGebuehr = 0, .Schrittweite = 1000, .Erhoehung = 15},
            New GebuehrenMatrix With {.SchwellWert = 25000, .StartGebuehr = 0, .Schrittweite = 3000, .Erhoehung = 23},
            New GebuehrenMatrix With {.SchwellWert = 50000, .StartGebuehr = 0, .Schrittweite = 5000, .Erhoehung = 29},
            New GebuehrenMatrix With {.SchwellWert = 200000, .StartGebuehr = 0, .Schrittweite = 15000, .Erhoehung = 100},
            New GebuehrenMatrix With {.SchwellWert = 500000, .StartGebuehr = 0, .Schrittweite = 30000, .Erhoehung = 150},
            New GebuehrenMatrix With {.SchwellWert = 999999999999, .StartGebuehr = 0, .Schrittweite = 50000, .Erhoehung = 150}
        }
    End Function

End Class
