Imports GARDALOR.Recht.Gebuehren
Imports Xunit

''' <summary>
''' Part 003: RVG/GKG fees from the tables shipped as resources (no web API data here). Expected
''' figures are worked out from § 13 RVG / § 34 GKG (Anlage 2, from 01.06.2025: RVG 51,50 EUR up
''' to 500 EUR, +41,50 per 500 up to 2.000, +59,50 per 1.000 up to 10.000, ... +175 per 50.000 above
''' 500.000; GKG 40 EUR, +21, +22,50, ... +210), not read off the program.
''' </summary>
Public Class GebuehrenTests

    ''' <summary>
    ''' Index of the table valid from 01.06.2025. GetDefaultVersion returns it for 2025-06-01, and
    ''' "2025" is at this position in the row's version combo.
    ''' </summary>
    Private Const V2025 As Integer = 3

    ''' <summary>
    ''' Worked example for 1200: 51,50 up to 500, plus 41,50 for 501-1.000, plus 41,50 for
    ''' 1.001-1.500, gives 134,50. For 600.000, the 100.000 above 500.000 are two steps of 50.000.
    ''' </summary>
    <Theory>
    <InlineData(300, 51.5)>       ' first band (up to 500)
    <InlineData(1200, 134.5)>     ' inside a band: 1.001-1.500 counts as a whole step
    <InlineData(10000, 652)>      ' exactly at a band end
    <InlineData(600000, 4102)>    ' above 500.000: 3.752 + 2 x 175
    Public Sub EinfacheGebuehr_RVG2025(wert As Double, erwartet As Double)
        Dim matrix = RVG.Instance.TabelleVersionen(V2025).sorted_matrix
        ' The comparison is rounded to 2 decimals, so binary floating-point noise in the Double
        ' result does not fail the test.
        Assert.Equal(erwartet, Berechnung.EinfacheGebühr(wert, matrix), 2)
    End Sub

    <Fact>
    Public Sub EinfacheGebuehr_UeberLetztemSchwellwertOderOhneTabelle_Fehler()
        Dim matrix = RVG.Instance.TabelleVersionen(V2025).sorted_matrix
        ' There are two failure paths: a value beyond the last threshold of the table, and an
        ' empty SortedList. ThrowsAny accepts any exception type.
        Assert.ThrowsAny(Of Exception)(Function() Berechnung.EinfacheGebühr(1.0E+12 + 1, matrix))
        Assert.ThrowsAny(Of Exception)(Function() Berechnung.EinfacheGebühr(100, New SortedList(Of Decimal, GARDALOR.Recht.Api.api_GebuehrenMatrix)))
    End Sub

    <Theory>
    <InlineData(V2025, 1000, 1.3, 120.9)>   ' 1,3 x 93,00
    <InlineData(V2025, 500, 0.65, 33.48)>   ' 0,65 x 51,50 = 33,475, rounded half up
    <InlineData(V2025, 500, 0.1, 15)>       ' 5,15 raised to the minimum fee (§ 13 Abs. 2 RVG)
    <InlineData(2, 1000, 1.3, 114.4)>       ' table from 01.01.2021: 1,3 x 88,00
    <InlineData(0, 1000, 1, 85)>            ' table from 01.07.2004: 25 + 3 x 20
    <InlineData(-1, 1000, 1.3, 0)>          ' no table chosen
    <InlineData(7, 1000, 1.3, 0)>           ' no such table
    Public Sub RvgGebuehr_FaktorVersionMindestgebuehr(version As Integer, wert As Double, faktor As Double, erwartet As Double)
        ' InlineData cannot carry Decimal, so the factor is passed as Double and converted here.
        ' Versions outside the table list (-1, 7) yield 0, not an exception.
        Assert.Equal(erwartet, RVG.Instance.RVG_Gebuehren(wert, version, CDec(faktor)), 2)
    End Sub

    <Theory>
    <InlineData(RVG.InstanzEnum.ErsteInstanz, 1000, 3.0, 183)>     ' KV 1210: 3,0 x 61,00
    <InlineData(RVG.InstanzEnum.Mahnbescheid, 10000, 0.5, 141.5)>  ' KV 1100: 0,5 x 283,00
    <InlineData(RVG.InstanzEnum.Mahnbescheid, 500, 0.5, 38)>       ' KV 1100 minimum 38,00
    <InlineData(RVG.InstanzEnum.ErsteInstanz, 500, 0.25, 15)>      ' § 34 Abs. 2 GKG minimum
    Public Sub GkgKosten(instanz As RVG.InstanzEnum, wert As Double, anzahl As Double, erwartet As Double)
        Assert.Equal(erwartet, GKG.Instance.GKG_Kosten(wert, V2025, CDec(anzahl), instanz), 2)
    End Sub

    <Theory>
    <InlineData("2000-01-01", 0, 0)>
    <InlineData("2013-08-01", 1, 1)>
    <InlineData("2025-05-31", 2, 2)>
    <InlineData("2025-06-01", 3, 3)>
    Public Sub Tabellenversion_NachDatum(datum As String, rvgVersion As Integer, gkgVersion As Integer)
        ' The parse uses the invariant culture, so the dates read the same on any machine. The
        ' 2025-05-31 / 2025-06-01 pair pins the switch from version 2 to 3.
        Dim d = Date.ParseExact(datum, "yyyy-MM-dd", Globalization.CultureInfo.InvariantCulture)
        Assert.Equal(rvgVersion, RVG.Instance.GetDefaultVersion(d))
        Assert.Equal(gkgVersion, GKG.Instance.GetDefaultVersion(d))
    End Sub

    ' ---- GebuehrenController bound to real controls ----

    Private Class Zeile
        Public Chk As New CheckBox
        Public Spin As New DevExpress.XtraEditors.SpinEdit
        Public Txt As New DevExpress.XtraEditors.TextEdit
        Public Lbl As New Label
        Public Cbo As New ComboBox
        Public Radios As New Dictionary(Of RVG.InstanzEnum, RadioButton)
        Public Controller As GebuehrenController
        Public Changes As Integer

        ''' <summary>
        ''' Builds the full set of real controls one fee row needs and hands them to a
        ''' GebuehrenController. The tests then change control values directly and read
        ''' Controller.Value.
        ''' </summary>
        Sub New(art As RVG.WelcheGebuehrEnum, instanz As RVG.InstanzEnum, streitwert As String,
                Optional zwischensumme As Label = Nothing, Optional anrechnung As Label = Nothing)
            Dim panel As New Panel
            ' One RadioButton is created per enum value, with the value in Tag. All of them share
            ' one panel, so checking one unchecks the others.
            For Each i As RVG.InstanzEnum In [Enum].GetValues(GetType(RVG.InstanzEnum))
                Radios(i) = New RadioButton With {.Tag = i}
                panel.Controls.Add(Radios(i))
            Next
            Radios(instanz).Checked = True
            Cbo.Items.AddRange({"2004", "2013", "2021", "2025"})
            Cbo.SelectedIndex = V2025
            Txt.Text = streitwert
            ' This is only a preset. The Terminsgebühr test shows the controller choosing the
            ' check state itself, depending on the instance.
            Chk.Checked = True
            Controller = New GebuehrenController(art, Chk, Spin, Txt, Lbl, Cbo,
                New GebuehrenController.InstanzController(Radios.Values.ToArray()), anrechnung, Nothing, zwischensumme)
            ' The handler is subscribed after construction, so Changes counts only recomputations
            ' caused by later edits.
            AddHandler Controller.ValueChanged, Sub() Changes += 1
        End Sub
    End Class

    <Fact>
    Public Sub Controller_RechnetNeuBeiWertFaktorUndInstanz()
        Dim z As New Zeile(RVG.WelcheGebuehrEnum.VerfahrensGebuehr, RVG.InstanzEnum.Mahnbescheid, "1000")
        Assert.Equal(1D, z.Spin.Value)                       ' VV 3305: 1,0
        Assert.Equal(93, z.Controller.Value, 2)
        Assert.Equal(Format(93, "#,##0.00"), z.Lbl.Text)

        z.Txt.Text = "2000"
        ' 2.000 lies in the 1.501-2.000 step: 93,00 + 41,50 + 41,50 = 176,00. With factor 1,3 this
        ' gives 228,80.
        Assert.Equal(176, z.Controller.Value, 2)
        z.Spin.Value = 1.3D
        Assert.Equal(228.8, z.Controller.Value, 2)
        ' The check uses at least two rather than an exact count, because each of the two edits
        ' must raise ValueChanged at least once.
        Assert.True(z.Changes >= 2)

        z.Radios(RVG.InstanzEnum.Vollstreckungsbescheid).Checked = True
        ' Switching the instance resets the factor to that instance's default, so 0,5 x 176,00 =
        ' 88,00.
        Assert.Equal(0.5D, z.Spin.Value)                     ' VV 3308: 0,5
        Assert.Equal(88, z.Controller.Value, 2)

        z.Chk.Checked = False
        Assert.Equal(0, z.Controller.Value)
        Assert.False(z.Spin.Enabled)
    End Sub

    <Fact>
    Public Sub Controller_AnrechnungIstNegativ()
        ' Vorbem. 3 Abs. 4 VV RVG: half of the 1,3 Geschäftsgebühr is credited.
        Dim z As New Zeile(RVG.WelcheGebuehrEnum.AnrechnungGeschäftsgebühr, RVG.InstanzEnum.ErsteInstanz, "1000")
        Assert.Equal(0.65D, z.Spin.Value)
        ' 0,65 x 93,00 = 60,45, returned with a negative sign.
        Assert.Equal(-60.45, z.Controller.Value, 2)
    End Sub

    <Theory>
    <InlineData(RVG.InstanzEnum.ErsteInstanz, True)>
    <InlineData(RVG.InstanzEnum.ZweiteInstanz, True)>
    <InlineData(RVG.InstanzEnum.DritteInstanz, False)>
    <InlineData(RVG.InstanzEnum.Aussergerichtlich, False)>
    Public Sub Controller_TerminsgebuehrVorbelegung(instanz As RVG.InstanzEnum, angehakt As Boolean)
        Dim z As New Zeile(RVG.WelcheGebuehrEnum.TerminsGebuehr, instanz, "1000")
        Assert.Equal(angehakt, z.Chk.Checked)
    End Sub

    <Theory>
    <InlineData("30,00", "-25,00", 11, 5)>    ' VV 7002: 20 % of 55,00 (credit added back)
    <InlineData("150,00", "", 20, 0)>         ' 20 % of 150,00 capped at 20,00
    Public Sub Controller_Auslagenpauschale(zwischensumme As String, anrechnung As String, erwartet As Double, ohneSumme As Double)
        Dim lblSumme As New Label With {.Text = zwischensumme}
        Dim lblAnr As New Label With {.Text = anrechnung}
        Dim z As New Zeile(RVG.WelcheGebuehrEnum.Auslagenpauschale, RVG.InstanzEnum.ErsteInstanz, "1000", lblSumme, lblAnr)
        Assert.Equal(erwartet, z.Controller.Value, 2)
        ' After the subtotal label changes, Value reflects it. In the first case 0 + 25,00 gives
        ' 5,00, and in the second the empty credit leaves 0.
        lblSumme.Text = "0,00"
        Assert.Equal(ohneSumme, z.Controller.Value, 2)
    End Sub
End Class
