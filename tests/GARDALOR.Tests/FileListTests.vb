Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' Part 006: the file-list panel of frmMain (Forderungsmanager) on a folder of statements written
''' by 001. frmMain shows the panel only behind the Forderungsmanager licence, which no test has:
''' the tests call what frmMain.Load calls behind that gate (PanelNewPremium.ShowList) and then use
''' the panel's own menu items and buttons; their dialogs are answered from Application.Idle.
''' Statements: A-1 Meier, 1.000 EUR at 10 % from 01.03.2024; A-2 Schulze, the same and 200 EUR
''' paid on 31.03.2024; B-3 Lehmann, the same and a monthly rent of 300 EUR due for three months.
''' </summary>
Public Class FileListTests
    Implements IDisposable

    Private ReadOnly _culture As CultureInfo = CultureInfo.DefaultThreadCurrentCulture
    Private ReadOnly _threadCulture As CultureInfo = Thread.CurrentThread.CurrentCulture
    Private ReadOnly _folder As String = Path.Combine(Path.GetTempPath(), "fl_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _settings As Global.GARDALOR.FA367.Application.My.MySettings = Global.GARDALOR.FA367.Application.My.MySettingsProperty.Settings
    Private ReadOnly _documentFolder As String
    Private ReadOnly _answers As New List(Of Func(Of Form, Boolean))
    Private ReadOnly _answered As New List(Of Form)

    Public Sub New()
        CultureInfo.DefaultThreadCurrentCulture = New CultureInfo("de-DE")
        Thread.CurrentThread.CurrentCulture = CultureInfo.DefaultThreadCurrentCulture
        Directory.CreateDirectory(_folder)
        Akte(_folder, "A-1", "Muster GmbH", "Meier", "Hans", 0D, 0D)
        Akte(_folder, "A-2", "Beispiel AG", "Schulze", "Eva", 200D, 0D)
        Akte(_folder, "B-3", "Kanzlei Kraft", "Lehmann", "Karl", 0D, 300D)
        _documentFolder = _settings.DocumentFolder
        _settings.DocumentFolder = _folder
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        _settings.DocumentFolder = _documentFolder
        _settings.FM_FolderMRU = ""
        _settings.FMColumnsViews = ""
        Actions.MahnschreibenVorlage = ""
        For Each d In {_folder, _folder & "_anderer"}
            Try
                If Directory.Exists(d) Then Directory.Delete(d, True)
            Catch ex As IOException
            End Try
        Next
        CultureInfo.DefaultThreadCurrentCulture = _culture
        Thread.CurrentThread.CurrentCulture = _threadCulture
    End Sub

    Private Shared Sub Akte(folder As String, name As String, glaeubiger As String, schuldner As String, vorname As String, zahlung As Decimal, miete As Decimal)
        Dim doc = Server.NewSession(False).NewActiveDocument()
        doc.Head.Aktenzeichen = name
        doc.Head.Gläubiger.Name = glaeubiger
        doc.Head(0).Name = schuldner
        doc.Head(0).Vorname = vorname
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed, "Forderung")
        If zahlung <> 0 Then PostingFactory.CreateAndAddJournalPosting(doc, #3/31/2024#, PT.Zahlung, zahlung, 0D, Mode.None, "Zahlung")
        If miete <> 0 Then
            Dim rp = doc.NewDefaultRegularPosting(doc)
            rp.PostingType = PT.Forderungsänderung : rp.Date = Today.AddMonths(-2) : rp.Amount = miete : rp.Text = "Miete"
            rp.Repitition.NextDate = Today.AddMonths(-2) : rp.Repitition.Cycle = DateInterval.Month : rp.Repitition.CycleUnits = 1 : rp.Repitition.Active = True
            doc.RegularPostings.Add(rp, PostingEnums.PostingAddFlags.NORMAL)
        End If
        Session.XmlWrite(Path.Combine(folder, name & ".367"), doc)
    End Sub

    Private Function Datei(name As String) As String
        Return Path.Combine(_folder, name & ".367")
    End Function

    Private Shared Function Oeffnen(file As String) As Document
        Return Server.NewSession(False).Open(file, "", False, False)
    End Function

#Region "UI thread, dialogs"

    ''' <summary>
    ''' frmMain with its file list on this folder, as behind the licence gate of frmMain.Load,
    ''' on an STA thread; body runs once the rows are read, vorher before the panel is shown.
    ''' </summary>
    Private Sub MitListe(body As Action(Of UcPanelNewPremium), Optional vorher As Action(Of UcPanelNewPremium) = Nothing)
        OnSta(
            Sub()
                ' Mono posts a BackgroundWorker's end to the thread that first made a control in
                ' this process (an earlier test's); the cache's worker ends on the pool instead.
                WindowsFormsSynchronizationContext.AutoInstall = False
                SynchronizationContext.SetSynchronizationContext(New SynchronizationContext())
                Dim main As frmMain = Nothing
                Try
                    ' The default instance, as the program runs it: My.Application.FM_Cache is its list's.
                    main = Global.GARDALOR.FA367.Application.My.MyProject.Forms.frmMain
                    main.Show()
                    main.PanelNewPremium.ShowList()
                    vorher?.Invoke(main.PanelNewPremium)
                    main.SetDisplayMode(frmMain.DisplayMode.None)
                    WaitFor(Function() Zeilen(main.PanelNewPremium).Count = 3 AndAlso Zeilen(main.PanelNewPremium).All(Function(r) CStr(r("Gläubiger")) <> ""))
                    body(main.PanelNewPremium)
                Finally
                    main?.Close()
                    WindowsFormsSynchronizationContext.AutoInstall = True
                End Try
            End Sub, AddressOf Antworten)
    End Sub

    ''' <summary>The rows the grid shows.</summary>
    Private Shared Function Zeilen(p As UcPanelNewPremium) As List(Of DataRow)
        Return Enumerable.Range(0, p.dxGridViewFiles.RowCount).Select(Function(h) p.dxGridViewFiles.GetDataRow(h)).Where(Function(r) r IsNot Nothing).ToList()
    End Function

    Private Shared Function Zeile(p As UcPanelNewPremium, az As String) As DataRow
        Return Zeilen(p).FirstOrDefault(Function(r) CStr(r("Aktenzeichen")) = az)
    End Function

    Private Shared Sub Fokus(p As UcPanelNewPremium, az As String)
        p.dxGridViewFiles.FocusedRowHandle = Zeilen(p).IndexOf(Zeile(p, az))
    End Sub

    Private Sub Antworten(f As Form)
        If _answers.Any(Function(a) a(f)) Then _answered.Add(f)
    End Sub

    ''' <summary>Message boxes are answered with the first of the buttons named that they have.</summary>
    Private Sub Bestaetigen(ParamArray buttons() As String)
        _answers.Add(Function(f)
                         If Not f.GetType().Name.Contains("MessageBox") Then Return False
                         Dim b = buttons.Select(Function(t) f.Controls.OfType(Of Button).FirstOrDefault(Function(x) x.Text = t)).FirstOrDefault(Function(x) x IsNot Nothing)
                         b?.PerformClick()
                         Return b IsNot Nothing
                     End Function)
    End Sub

    Private Sub Beantworten(Of T As Form)(fill As Action(Of T))
        _answers.Add(Function(f)
                         If Not TypeOf f Is T Then Return False
                         fill(DirectCast(f, T))
                         Return True
                     End Function)
    End Sub

    ''' <summary>The open-file dialog gets the file typed into its name box.</summary>
    Private Sub DateiWaehlen(file As String)
        _answers.Add(Function(f)
                         Dim name = AllControls(f).OfType(Of ComboBox).FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                         Dim open = AllControls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text.Replace("&", "") = "Open")
                         If name Is Nothing OrElse open Is Nothing Then Return False
                         name.Text = file
                         open.PerformClick()
                         Return True
                     End Function)
    End Sub

#End Region

    ' The list shows creditor, debtor and balance of each file; search and filter narrow it, and
    ' the sums follow the rows shown.
    <Fact>
    Public Sub Liste_ZeigtAktenUndFolgtSucheFilterUndSummen()
        MitListe(
            Sub(p)
                Assert.Equal({"Beispiel AG", "Kanzlei Kraft", "Muster GmbH"}, Zeilen(p).Select(Function(r) CStr(r("Gläubiger"))).OrderBy(Function(x) x))
                Assert.Equal(CDbl(Oeffnen(Datei("A-2")).SumOverall()), CDbl(Zeile(p, "A-2")("Restschuld")), 2)

                p.txtSearchSchuldner.Text = "Schulze"
                p.cboFilter.SelectedIndex = 3 ' Offenen Forderungen
                Dim rows = Zeilen(p)

                Assert.Equal({"A-2"}, rows.Select(Function(r) CStr(r("Aktenzeichen"))))
                Assert.Equal(Format(rows(0)("Restschuld"), "#,##0.00"), p.txtSummeRestschuld.Text)
            End Sub)
    End Sub

    ' Rows the cache computes after the grid was bound, while the panel is not yet shown (as
    ' frmMain.Load leaves it; here a file changed and the list read again), show once it is.
    <Fact>
    Public Sub Liste_ZeigtBeimErstenAnzeigenDieZuletztBerechnetenZeilen()
        Dim restschuld = Function(p As UcPanelNewPremium) CDbl(p.Cache.GetDataRow(Datei("A-1"))("Restschuld"))
        MitListe(
            Sub(p) Assert.Equal(CDbl(Oeffnen(Datei("A-1")).SumOverall()), CDbl(Zeile(p, "A-1")("Restschuld")), 2),
            Sub(p)
                WaitFor(Function() p.Cache.GetDataRow(Datei("A-1")) IsNot Nothing AndAlso restschuld(p) > 1000)
                Dim doc = Oeffnen(Datei("A-1"))
                PostingFactory.CreateAndAddJournalPosting(doc, #4/15/2024#, PT.Zahlung, 300D, 0D, Mode.None, "Zahlung")
                Session.XmlWrite(Datei("A-1"), doc)
                p.ShowList()
                WaitFor(Function() restschuld(p) < 1000)
            End Sub)
    End Sub

    ' The folder MRU, filled when cmsFolders opens, switches the list to a folder used before and
    ' puts it first.
    <Fact>
    Public Sub OrdnerMru_WechseltDieListe()
        Dim other = _folder & "_anderer"
        Directory.CreateDirectory(other)
        Akte(other, "C-9", "Neu KG", "Krause", "Anna", 0D, 0D)
        _settings.FM_FolderMRU = other & "|" & _folder
        MitListe(
            Sub(p)
                p.cmsFolders.Show(p, Point.Empty)
                p.cmsFolders.Close()
                Assert.Equal(other, p.Folder_MRU1ToolStripMenuItem.Text)
                Assert.False(p.Folder_MRU3ToolStripMenuItem.Visible)

                p.Folder_MRU1ToolStripMenuItem.PerformClick()
                WaitFor(Function() Zeilen(p).Count = 1 AndAlso CStr(Zeilen(p)(0)("Gläubiger")) = "Neu KG")

                Assert.Equal(other, _settings.DocumentFolder)
                Assert.Equal({other, _folder}, _settings.FM_FolderMRU.Split("|"c))
            End Sub)
    End Sub

    ' Views A-D keep the column widths apart; restoring a view brings its widths back.
    <Fact>
    Public Sub Ansicht_StelltGespeicherteSpaltenbreitenWiederHer()
        MitListe(
            Sub(p)
                Dim col = p.dxGridViewFiles.Columns("Gläubiger")
                col.Width = 111
                p.AnsichtAToolStripMenuItem.PerformClick()
                col.Width = 222
                p.AnsichtBToolStripMenuItem.PerformClick()

                p.AnsichtAToolStripMenuItem1.PerformClick()
                Assert.Equal(111, col.Width)
                p.AnsichtBToolStripMenuItem1.PerformClick()
                Assert.Equal(222, col.Width)
            End Sub)
    End Sub

    ' The resubmission date is stored in the statement and shown in its row: +7 days from none is
    ' today + 7, -7 shifts the date stored, remove clears it.
    <Theory>
    <InlineData("btnAdd7", Nothing, 7)>
    <InlineData("btnMinus7", 10, 3)>
    <InlineData("btnWvlRemove", 10, Nothing)>
    Public Sub Wiedervorlage_WirdInDerAkteGespeichert(button As String, vorher As Integer?, nachher As Integer?)
        If vorher.HasValue Then
            Dim doc = Oeffnen(Datei("A-1"))
            doc.Head.WVL = Today.AddDays(vorher.Value)
            Session.XmlWrite(Datei("A-1"), doc)
        End If
        Dim expected As Date? = If(nachher.HasValue, Today.AddDays(nachher.Value), CType(Nothing, Date?))
        MitListe(
            Sub(p)
                Fokus(p, "A-1")
                Select Case button
                    Case "btnAdd7" : p.btnAdd7.PerformClick()
                    Case "btnMinus7" : p.btnMinus7.PerformClick()
                    Case Else : p.btnWvlRemove.PerformClick()
                End Select

                Assert.Equal(expected, Oeffnen(Datei("A-1")).Head.WVL)
                Dim wvl = Zeile(p, "A-1")("WVL")
                Assert.Equal(expected, If(IsDBNull(wvl), CType(Nothing, Date?), CDate(wvl)))
            End Sub)
    End Sub

    ' Moving a file into the archive takes it out of the folder the list reads and off the list.
    <Fact>
    Public Sub Archivieren_VerschiebtDieDateiUndNimmtDieZeileWeg()
        MitListe(
            Sub(p)
                Fokus(p, "A-2")
                p.ArchivierenToolStripMenuItem.PerformClick()

                Assert.False(File.Exists(Datei("A-2")))
                Assert.True(File.Exists(Path.Combine(_folder, ".Archiv", "A-2.367")))
                Assert.Equal({"A-1", "B-3"}, Zeilen(p).Select(Function(r) CStr(r("Aktenzeichen"))).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' A file whose name has capitals is deleted (the cache keeps the path lower-cased) and leaves
    ' the list.
    <Fact>
    Public Sub Loeschen_EntferntDateiUndZeile()
        Bestaetigen("Yes")
        MitListe(
            Sub(p)
                Fokus(p, "B-3")
                p.LöschenToolStripMenuItem.PerformClick()

                Assert.False(File.Exists(Datei("B-3")))
                Assert.Equal({"A-1", "A-2"}, Zeilen(p).Select(Function(r) CStr(r("Aktenzeichen"))).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' Computing up to a date before today gives less interest; switching off restores the balances.
    <Fact>
    Public Sub Simulationsdatum_RechnetBisZumStichtagUndZurueck()
        MitListe(
            Sub(p)
                Dim zinsen = Function() Zeilen(p).Sum(Function(r) CDbl(r("Zinsen")))
                Dim live = zinsen()
                p.dtpSimulationDate.Value = #3/31/2024#
                p.btnSimulateDate.PerformClick()
                ' A-2: 1.000 x 10 % x 30/366 up to the payment on 31.03.2024.
                WaitFor(Function() Zeile(p, "A-2") IsNot Nothing AndAlso Math.Abs(CDbl(Zeile(p, "A-2")("Zinsen")) - 8.2) < 0.005)
                Assert.True(zinsen() < live)

                p.toggleSimulateDate.IsOn = False
                WaitFor(Function() Zeilen(p).Count = 3 AndAlso Math.Abs(zinsen() - live) < 0.005)
                Assert.Null(p.Cache.GetSimulationDate())
            End Sub)
    End Sub

    ' With no posting after the simulation date, the interest runs up to that date; the sums follow.
    <Fact>
    Public Sub Simulationsdatum_ZinsenBisZumStichtag()
        MitListe(
            Sub(p)
                p.dtpSimulationDate.Value = #5/31/2024#
                p.btnSimulateDate.PerformClick()
                ' A-1: 1.000 x 10 % x 91/366 from 01.03.2024.
                WaitFor(Function() Zeile(p, "A-1") IsNot Nothing AndAlso Math.Abs(CDbl(Zeile(p, "A-1")("Restschuld")) - 1024.86) < 0.005)
                WaitFor(Function() p.txtSummeRestschuld.Text = Format(Zeilen(p).Sum(Function(r) CDbl(r("Restschuld"))), "#,##0.00"))
            End Sub)
    End Sub

    ' A quick payment on the focused file shows in its row once the file is saved.
    <Fact>
    Public Sub Zahlungseingang_ZeileZeigtNeueRestschuld()
        MitListe(
            Sub(p)
                Dim vorher = CDbl(Zeile(p, "A-1")("Restschuld"))
                Fokus(p, "A-1")
                p.txtBoxBetrag.Text = "200,00"
                p.txtZahlungText.Text = "Zahlung"
                p.btnZahlungseingangBuchen.PerformClick()

                Assert.Equal(vorher - 200, CDbl(Zeile(p, "A-1")("Restschuld")), 2)
            End Sub)
    End Sub

    ' The suggested claims (rents due) of every visible file go into its journal.
    <Fact>
    Public Sub VorliegendeForderungenAllerSichtbaren_WerdenGebucht()
        Bestaetigen("OK")
        MitListe(
            Sub(p)
                Dim vorliegend = CDec(Zeile(p, "B-3")("VorliegendeForderungen"))
                Assert.True(vorliegend >= 600D)
                p.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem.PerformClick()

                Dim doc = Oeffnen(Datei("B-3"))
                Assert.Equal(vorliegend, doc.Journal.GetAllListEntries().Where(Function(j) j.Text = "Miete").Sum(Function(j) j.Amount))
                Assert.Equal(0.0, CDbl(Zeile(p, "B-3")("VorliegendeForderungen")))
            End Sub)
    End Sub

    ' Dunning letters for all marked files: the template is asked once, each marked statement
    ' gets its copy and lists it; the unmarked gets none.
    <Fact>
    Public Sub MahnschreibenAnAlleMarkierten_JedeMarkierteAkteBekommtIhrSchreiben()
        Dim vorlage = Path.Combine(_folder, ".Vorlagen", "Mahnung.docx")
        Directory.CreateDirectory(Path.GetDirectoryName(vorlage))
        File.WriteAllText(vorlage, "Vorlage")
        DateiWaehlen(vorlage)
        MitListe(
            Sub(p)
                Zeile(p, "A-1")("Selected") = True
                Zeile(p, "B-3")("Selected") = True
                p.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem.PerformClick()
            End Sub)

        For Each az In {"A-1", "B-3"}
            Dim mahnung = Oeffnen(Datei(az)).Dokumente.Mahnungen.Mahnschreiben.Single()
            Assert.Equal(Path.Combine(_folder, az & ".Mahnung.001.docx"), mahnung.Dateiname)
            Assert.Equal("Vorlage", File.ReadAllText(mahnung.Dateiname))
        Next
        Assert.Empty(Oeffnen(Datei("A-2")).Dokumente.Mahnungen.Mahnschreiben)
        Assert.Equal(1, _answered.Count)
    End Sub

    ' A bank statement line that matches one statement (debtor's name as payer, file number in
    ' the purpose) is booked there as a payment, on no other statement; a line that matches none
    ' is not booked.
    <Fact>
    Public Sub Zahlungsimport_BuchtDieZahlungAufDieGefundeneAkte()
        Dim csv = Path.Combine(_folder, "konto_01.csv")
        File.WriteAllText(csv, "Buchungstag;Auftraggeber;IBAN;Verwendungszweck;Betrag" & vbLf &
                               "10.04.2024;Eva Schulze;DE02120300000000202051;Rate A-2;100,00" & vbLf &
                               "11.04.2024;Fremd GmbH;DE02120300000000999999;Spende;20,00" & vbLf)
        Bestaetigen("OK")
        MitListe(
            Sub(p)
                Dim vorher = CDbl(Zeile(p, "A-2")("Restschuld"))
                Using dlg As New dxZahlungsImport
                    dlg.initialize(ImportPaymentController.AutoDetectDefinition(csv))
                    dlg.txtFilename.Text = csv
                    dlg.Show()
                    System.Windows.Forms.Application.DoEvents()
                    dlg.btnOK.PerformClick()
                End Using

                Dim zahlungen = Oeffnen(Datei("A-2")).Journal.GetAllListEntries().Where(Function(j) j.PostingType = PT.Zahlung).ToList()
                Assert.Equal({200D, 100D}, zahlungen.Select(Function(j) j.Amount))
                Assert.Equal("Zahlung von Eva Schulze", zahlungen(1).Text)
                Assert.Equal(#4/10/2024#, zahlungen(1).Date)
                For Each az In {"A-1", "B-3"}
                    Assert.DoesNotContain(Oeffnen(Datei(az)).Journal.GetAllListEntries(), Function(j) j.PostingType = PT.Zahlung)
                Next
                WaitFor(Function() CDbl(Zeile(p, "A-2")("Restschuld")) < vorher - 99)
            End Sub)
    End Sub

    ' The match file as Save writes it (text and paths in quotes, a purpose with a semicolon or a
    ' lone inch sign) reads back with its amount, flag, purpose and the found file's path.
    <Theory>
    <InlineData("Rate A-2")>
    <InlineData("Rate; A-2")>
    <InlineData("Monitor 27""")>
    Public Sub Zahlungsimport_AbgleichsdateiWirdSpaltengenauGelesen(zweck As String)
        Dim csv = Path.Combine(_folder, "import-konto_01.csv")
        Dim q = Function(v As String) ImportPaymentController.QuoteValue(v, True)
        File.WriteAllText(csv, """Datum"";""Absender"";""Verwendungszweck"";""IBAN"";""Betrag"";""AutoImport"";""FirstFindFile"";""FirstScore"";""SecondFindFile"";""SecondScore""" & vbLf &
                               String.Join(";", {q("2024-04-10"), q("Eva Schulze"), q(zweck), q("DE02120300000000202051"), "100.00", "True", q(Datei("A-2")), "90", q(""), ""}) & vbLf)

        Dim rec = ImportPaymentMatchFile.LoadFromCsv(csv).Records.Single()

        Assert.Equal(zweck, rec.Verwendungszweck)
        Assert.Equal(100D, rec.Betrag.Value)
        Assert.True(rec.AutoImport.Value)
        Assert.Equal(Datei("A-2"), rec.Matches(0).FindFile)
        Assert.Equal(90, rec.Matches(0).Score.Value)
    End Sub

    ' Banks write the umlauts of a payer's name as "ae", "oe", "ue": "Jürgen Mueller" is the
    ' debtor Müller.
    <Fact>
    Public Sub Zahlungsimport_UmlautPasstAufUmschriebenenNamen()
        Assert.Contains(Global.GARDALOR.FA367.Application.Tools.CleanString("Müller"), Global.GARDALOR.FA367.Application.Tools.CleanString("Jürgen Mueller"))
        Assert.Equal("juergenmueller", Global.GARDALOR.FA367.Application.Tools.CleanString("Jürgen Müller"))
    End Sub

    ' A saved import definition, loaded into the dialog and saved again, keeps its scores
    ' (tolerant, name and debitor scores included).
    <Fact>
    Public Sub Zahlungsimport_SpeichernBehaeltDieScoresDerDefinition()
        Dim datei = Path.Combine(_folder, "Zahlungsimport-Bank.json")
        Dim def As New ImportPaymentDefinition With {.Filename = datei}
        def.Scores.ScoreIBANTolerant = 90
        def.Scores.ScoreDebitorTolerant = 7
        OnSta(Sub()
                  Using dlg As New dxZahlungsImport
                      dlg.initialize(def)
                      dlg.Show()
                      System.Windows.Forms.Application.DoEvents()
                      dlg.btnSave.PerformClick()
                  End Using
              End Sub)
        Dim gespeichert = ImportPaymentDefinition.Load(datei).Scores
        Assert.Equal(90, gespeichert.ScoreIBANTolerant)
        Assert.Equal(7, gespeichert.ScoreDebitorTolerant)
        Assert.Equal(60, gespeichert.ScoreSchuldnerNameAuftraggeber)
        Assert.Equal(-100000, gespeichert.ScoreRestForderungenInvers)
    End Sub

    ' A batch posting lands on each marked (and visible) file and on no other; the marks stay.
    <Fact>
    Public Sub BatchBuchung_LandetAufJederMarkiertenAkte()
        Beantworten(Of frmBatchBuchung)(
            Sub(f)
                f.txtBetrag.Text = "50,00"
                f.txtBezeichnung.Text = "Sammelbuchung"
                f.btnOK.PerformClick()
            End Sub)
        Bestaetigen("Yes", "OK")
        MitListe(
            Sub(p)
                Zeile(p, "A-1")("Selected") = True
                Zeile(p, "B-3")("Selected") = True
                p.cboFilter.SelectedIndex = 1 ' Markierte
                Assert.Equal(2, Zeilen(p).Count)
                p.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.PerformClick()

                For Each az In {"A-1", "B-3"}
                    Dim j = Oeffnen(Datei(az)).Journal.GetAllListEntries().Single(Function(x) x.Text = "Sammelbuchung")
                    Assert.Equal(PT.Forderungsänderung, j.PostingType)
                    Assert.Equal(50D, j.Amount)
                Next
                Assert.DoesNotContain(Oeffnen(Datei("A-2")).Journal.GetAllListEntries(), Function(x) x.Text = "Sammelbuchung")
                Assert.Equal({"A-1", "B-3"}, Zeilen(p).Select(Function(r) CStr(r("Aktenzeichen"))).OrderBy(Function(x) x))
            End Sub)
    End Sub

    ' A regular posting (monthly by default) is added to each visible file.
    <Fact>
    Public Sub BatchRegelmaessigeBuchung_LandetAufJederSichtbarenAkte()
        Beantworten(Of frmBatchRegularPosting)(
            Sub(f)
                f.txtBetrag.Text = "75,00"
                f.txtBezeichnung.Text = "Stellplatz"
                f.numTimePeriod.Value = 1
                f.btnOK.PerformClick()
            End Sub)
        Bestaetigen("Yes", "OK")
        MitListe(
            Sub(p)
                p.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.PerformClick()

                For Each az In {"A-1", "A-2", "B-3"}
                    Dim rp = Oeffnen(Datei(az)).RegularPostings.GetAllListEntries().Single(Function(x) x.Text = "Stellplatz")
                    Assert.Equal(PT.Forderungsänderung, rp.PostingType)
                    Assert.Equal(75D, rp.Amount)
                    Assert.Equal(DateInterval.Month, rp.Repitition.Cycle)
                Next
            End Sub)
    End Sub

End Class
