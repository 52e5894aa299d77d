Imports System.Globalization
Imports System.IO
Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.EVVONEX.DocServer
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports WdUnits = Microsoft.Office.Interop.Word.WdUnits
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum

''' <summary>
''' Part 006, the main window's file jobs: frmMain is made on an STA thread of its own (My.Application
''' is per thread) and driven through its menu items and the methods its handlers call; the dialogs
''' they open are answered from Application.Idle as a user would. The statement used: 1.500 EUR
''' claim (5 % over base rate) of 15.01.2025, 45 EUR costs of 20.02.2025, 800 EUR paid 16.03.2025.
''' </summary>
Public Class FileJobsTests
    Implements IDisposable

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "FileJobsTests_" & Guid.NewGuid().ToString("N"))
    Private ReadOnly _culture As CultureInfo = Thread.CurrentThread.CurrentCulture

    ''' <summary>The program is German: its files are written and read in de-DE.</summary>
    Public Sub New()
        Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
        Directory.CreateDirectory(_dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Thread.CurrentThread.CurrentCulture = _culture
        Directory.Delete(_dir, True)
    End Sub

    ''' <summary>A saved statement written by the program's own classes.</summary>
    Private Function Statement(name As String) As String
        Dim doc As Document = Server.NewSession(False).NewActiveDocument()
        doc.Head.Gläubiger.Name = "Muster Immobilien GmbH"
        doc.Head.Gläubiger.Strasse = "Hauptstrasse 1"
        doc.Head.Gläubiger.IBAN = "DE02120300000000202051"
        doc.Head.Schuldner(0).Vorname = "Max"
        doc.Head.Schuldner(0).Name = "Beispielmann"
        doc.Head.Schuldner(0).Zeichen = "KD-4711"
        doc.Head.InSachen = "Muster Immobilien GmbH ./. Beispielmann"
        doc.Head.Aktenzeichen = "7/25 Beispielmann"
        doc.Head.Hauptforderung.SetVariableInterestRate(5D)
        PostingFactory.CreateAndAddJournalPosting(doc, #1/15/2025#, PT.Forderungsänderung, 1500D, 5D, Mode.EZB, "Miete Januar")
        PostingFactory.CreateAndAddJournalPosting(doc, #2/20/2025#, PT.unverzinslicheKosten, 45D, 0D, Mode.None, "Mahnkosten")
        PostingFactory.CreateAndAddJournalPosting(doc, #3/16/2025#, PT.Zahlung, 800D, 0D, Mode.None, "Teilzahlung")
        Dim f As String = Path.Combine(_dir, name)
        Session.XmlWrite(f, doc)
        Return f
    End Function

    Private Shared Function Saved(doc As Document) As List(Of JournalPosting)
        Return doc.Postings.Where(Function(p) Not p.IsTemporary).ToList()
    End Function

    ' Datei > Neue Forderungsaufstellung, creditor and debtor typed into the wizard, Übernehmen.
    <Fact>
    Public Sub Neu_WizardUebernehmen_ZeigtDieNeueForderungsaufstellung()
        Dim title As String = "", glaeubiger As String = "", buchungen As Boolean, journal As Integer = -1
        OnMain(Sub(main)
                   main.MenuDateiNeuToolStripMenuItem.PerformClick()
                   title = main.Text
                   glaeubiger = main.txtGläubiger.Text
                   buchungen = main.MenuBuchungenToolStripMenuItem.Enabled
                   journal = App.Session.ActiveDocument.Journal.Count
               End Sub,
               Sub(f)
                   Dim w = TryCast(f, frmWizardLayoutTest)
                   If w Is Nothing Then Exit Sub
                   w.txtName.Text = "Muster Immobilien GmbH"
                   w.txtSchuldnerName.Text = "Beispielmann"
                   w.btnApply.PerformClick()
               End Sub)
        Assert.EndsWith("Muster Immobilien GmbH ./. Beispielmann", title)
        Assert.Equal("Muster Immobilien GmbH", glaeubiger)
        Assert.True(buchungen)
        Assert.Equal(0, journal)
    End Sub

    ' Opened, one posting more, saved under a new name and opened again: same postings and totals.
    <Fact>
    Public Sub Speichern_Oeffnen_GleichePostingsUndSummen()
        Dim f = Statement("a.367"), kopie = Path.Combine(_dir, "b.367")
        Dim ids As List(Of String) = Nothing, wieder As List(Of String) = Nothing
        Dim saldo, saldoWieder As Decimal, dirty As Boolean = True
        OnMain(Sub(main)
                   Dim fa = App.FaApplication
                   fa.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.AddPostingLine("Kosten, 01.04.2025, 20.00, ""Auskunft""")
                   ids = Saved(App.Session.ActiveDocument).Select(Function(p) p.ID).ToList()
                   saldo = App.Session.ActiveDocument.SumOverall()
                   Assert.True(fa.Write(kopie, True))
                   dirty = App.Session.ActiveDocument.isDirty
                   fa.OpenFile(kopie, FaApplication.openMergeEnum.Open)
                   wieder = Saved(App.Session.ActiveDocument).Select(Function(p) p.ID).ToList()
                   saldoWieder = App.Session.ActiveDocument.SumOverall()
               End Sub)
        Assert.Equal(4, ids.Count)
        Assert.Equal(ids, wieder)
        Assert.Equal(saldo, saldoWieder)
        Assert.False(dirty)
    End Sub

    ' A changed statement: Schließen / Beenden ask; Cancel keeps it open, No drops the changes.
    <Theory>
    <InlineData("Schließen", "Cancel", True)>
    <InlineData("Schließen", "No", False)>
    <InlineData("Beenden", "Cancel", True)>
    Public Sub Schliessen_Beenden_FragenNachDemSpeichern(menu As String, antwort As String, offen As Boolean)
        Dim f = Statement("a.367")
        Dim gefragt As Boolean, docOffen, fensterOffen As Boolean
        OnMain(Sub(main)
                   main.Show()
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.AddPostingLine("Kosten, 01.04.2025, 20.00")
                   If menu = "Schließen" Then main.MenuDateiSchließenToolStripMenuItem.PerformClick() Else main.MenuDateiBeendenToolStripMenuItem.PerformClick()
                   docOffen = App.Session.ActiveDocument IsNot Nothing
                   fensterOffen = main.Visible
               End Sub,
               Sub(dlg)
                   gefragt = True
                   Click(dlg, antwort)
               End Sub)
        Assert.True(gefragt)
        Assert.Equal(offen, docOffen)
        Assert.True(fensterOffen)
    End Sub

    ' Bearbeiten > Alle Änderungen verwerfen reads the statement back from its file.
    <Fact>
    Public Sub AlleAenderungenVerwerfen_StandDerDatei()
        Dim f = Statement("a.367")
        Dim vorher, nachher As Integer, dirty As Boolean = True
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.AddPostingLine("Zahlung, 01.04.2025, 100.00")
                   vorher = Saved(App.Session.ActiveDocument).Count
                   main.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem.PerformClick()
                   nachher = Saved(App.Session.ActiveDocument).Count
                   dirty = App.Session.ActiveDocument.isDirty
               End Sub)
        Assert.Equal(4, vorher)
        Assert.Equal(3, nachher)
        Assert.False(dirty)
    End Sub

    ' An old Word-format statement (bookmarks and variables of the form, two posting rows of 18
    ' cells) becomes a new statement, saved as .367 beside the document.
    <Fact>
    Public Sub WordImport_NeueForderungsaufstellungAusDemDokument()
        Dim wordFile = Path.Combine(_dir, "alt.doc")
        Dim schuldner As String = "", glaeubiger As String = "", aktenzeichen As String = ""
        Dim postings As List(Of JournalPosting) = Nothing
        OnMain(Sub(main)
                   Dim word = WordApp.Application
                   Dim doc = word.Documents.Open(wordFile)
                   Dim cell = Sub(text As String, bookmark As String)
                                  If bookmark <> "" Then doc.Bookmarks.Add(bookmark)
                                  word.Selection.TypeText(text)
                                  word.Selection.MoveRight(WdUnits.wdCell, 1)
                              End Sub
                   cell("Max Beispielmann" & vbCr & "Nebenweg 7, 20095 Hamburg", "Schuldner")
                   cell("Gläubiger:", "Bgläubiger")
                   cell("Muster Immobilien GmbH" & vbCr & "Hauptstrasse 1, 10115 Berlin", "")
                   cell("Muster ./. Beispielmann", "In_Sachen")
                   cell("7/25", "Register")
                   cell("Zinsberechnung:", "Zinsberechnung")
                   cell("365", "")
                   cell("2", "zähler")
                   For Each row In {New String() {"15.01.2025", "Forderung Miete", "5", "-1500", "0"}, New String() {"16.03.2025", "Zahlung", "0", "800", "0"}}
                       For i = 0 To 17
                           cell(If(i < 5, row(i), ""), "")
                       Next
                   Next
                   doc.Variables.Add("Zinstage", "365")
                   App.Session.Import(wordFile)
                   With App.Session.ActiveDocument
                       schuldner = .Head.Schuldner(0).DisplayName
                       glaeubiger = .Head.Gläubiger.Strasse
                       aktenzeichen = .Head.Aktenzeichen
                       postings = Saved(App.Session.ActiveDocument)
                   End With
               End Sub,
               Sub(f)
                   ' The import shows its progress in frmInfo; nothing else may open.
                   If Not TypeOf f Is frmInfo Then f.Close()
               End Sub)
        Assert.Equal("Max Beispielmann", schuldner)
        Assert.Equal("Hauptstrasse 1", glaeubiger)
        Assert.Equal("7/25", aktenzeichen)
        Assert.Equal({PT.Forderungsänderung, PT.Zahlung}, postings.Select(Function(p) p.PostingType).ToArray())
        Assert.Equal({1500D, 800D}, postings.Select(Function(p) p.Amount).ToArray())
        Assert.True(File.Exists(Path.Combine(_dir, "alt.367")))
    End Sub

    ' A debtor cell holding only a title, or an empty creditor cell, still gives a statement.
    <Theory>
    <InlineData("Dr.", "Muster Immobilien GmbH", "Dr. ")>
    <InlineData("Max Beispielmann", "", "")>
    Public Sub WordImport_NurTitelOderLeereParteiZelle(schuldnerZelle As String, glaeubigerZelle As String, titel As String)
        Dim wordFile = Path.Combine(_dir, "alt.doc")
        Dim gelesen As String = Nothing
        OnMain(Sub(main)
                   Dim word = WordApp.Application
                   Dim doc = word.Documents.Open(wordFile)
                   Dim cell = Sub(text As String, bookmark As String)
                                  If bookmark <> "" Then doc.Bookmarks.Add(bookmark)
                                  word.Selection.TypeText(text)
                                  word.Selection.MoveRight(WdUnits.wdCell, 1)
                              End Sub
                   cell(schuldnerZelle, "Schuldner")
                   cell("Gläubiger:", "Bgläubiger")
                   cell(glaeubigerZelle, "")
                   cell("Muster ./. Beispielmann", "In_Sachen")
                   cell("7/25", "Register")
                   cell("Zinsberechnung:", "Zinsberechnung")
                   cell("365", "")
                   cell("1", "zähler")
                   Dim row = {"15.01.2025", "Forderung Miete", "5", "-1500", "0"}
                   For i = 0 To 17
                       cell(If(i < 5, row(i), ""), "")
                   Next
                   doc.Variables.Add("Zinstage", "365")
                   App.Session.Import(wordFile)
                   gelesen = App.Session.ActiveDocument.Head.Schuldner(0).Titel
               End Sub,
               Sub(f)
                   If Not TypeOf f Is frmInfo Then f.Close()
               End Sub)
        Assert.Equal(titel, gelesen)
        Assert.True(File.Exists(Path.Combine(_dir, "alt.367")))
    End Sub

    ' The CSV lines of the statement with the chosen delimiter and quote character.
    <Fact>
    Public Sub CsvExport_ZeilenDerForderungsaufstellung()
        Dim f = Statement("a.367"), csv = Path.Combine(_dir, "a.csv")
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   Assert.True(main.ExportCsv(csv, "|", "'"))
               End Sub)
        Dim lines = File.ReadAllLines(csv)
        Assert.StartsWith("'Datum'|'Buchungstyp'|'Bezeichnung'|", lines(0))
        Assert.StartsWith("'15.01.2025'|'Forderung'|'Miete Januar'|", lines(1))
        Assert.StartsWith("'20.02.2025'|'Kosten'|'Mahnkosten'|", lines(2))
        Assert.StartsWith("'16.03.2025'|'Zahlung'|'Teilzahlung'|", lines(3))
        Assert.Equal(22, lines(1).Split("|"c).Length)
    End Sub

    ' The anonymised copy holds no name, address, bank account or file number of the original and
    ' the same postings; the open statement stays as it is.
    <Fact>
    Public Sub AnonymisierteKopie_OhneDatenDesOriginals()
        Dim f = Statement("a.367"), kopie = Path.Combine(_dir, "anonym.367")
        Dim name As String = "", dirty As Boolean = True, anzahl As Integer
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.SaveAnonymisedCopy(kopie)
                   name = App.Session.ActiveDocument.Head.Gläubiger.Name
                   dirty = App.Session.ActiveDocument.isDirty
                   anzahl = Saved(Server.NewSession(False).Open(kopie, "", True, True)).Count
               End Sub)
        Dim text = File.ReadAllText(kopie)
        For Each original In {"Muster", "Hauptstrasse", "DE02120300000000202051", "Beispielmann", "KD-4711", "7/25"}
            Assert.DoesNotContain(original, text)
        Next
        Assert.Equal(3, anzahl)
        Assert.Equal("Muster Immobilien GmbH", name)
        Assert.False(dirty)
    End Sub

    ' Datei > Kopie speichern unter: the copy holds the postings; the open statement keeps its file
    ' and its unsaved posting.
    <Fact>
    Public Sub KopieSpeichernUnter_KopieMitDenBuchungen()
        Dim f = Statement("a.367"), kopie = Path.Combine(_dir, "kopie.367")
        Dim ids As List(Of String) = Nothing, kopieIds As List(Of String) = Nothing, name As String = "", dirty As Boolean
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.AddPostingLine("Zahlung, 01.04.2025, 100.00")
                   main.KopieSpeichernUnterToolStripMenuItem.PerformClick()
                   ids = Saved(App.Session.ActiveDocument).Select(Function(p) p.ID).ToList()
                   name = App.Session.ActiveDocument.Filename
                   dirty = App.Session.ActiveDocument.isDirty
                   kopieIds = Saved(Server.NewSession(False).Open(kopie, "", True, True)).Select(Function(p) p.ID).ToList()
               End Sub,
               Sub(dlg)
                   AllControls(dlg).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = kopie
                   Click(dlg, "Save")
               End Sub)
        Assert.Equal(4, kopieIds.Count)
        Assert.Equal(ids, kopieIds)
        Assert.Equal(f, name)
        Assert.True(dirty)
    End Sub

    ' Datei > Zuletzt geöffnet: a saved statement comes first and opens from there; Liste löschen
    ' empties the list.
    <Fact>
    Public Sub ZuletztGeoeffnet_GespeicherteOeffnetSichListeLoeschen()
        Dim f = Statement("a.367"), kopie = Path.Combine(_dir, "b.367")
        Dim erster As String = "", geoeffnet As String = "", danach As Boolean = True
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   App.FaApplication.Write(kopie, True)
                   App.Session.CloseDocument()
                   main.MenuDateiZuletztGeöffnetToolStripMenuItem.ShowDropDown()
                   erster = main.MRU1ToolStripMenuItem.Text
                   main.MRU1ToolStripMenuItem.PerformClick()
                   geoeffnet = App.Session.ActiveDocument.Filename
                   main.ListeLöscheToolStripMenuItem.PerformClick()
                   main.MenuDateiZuletztGeöffnetToolStripMenuItem.HideDropDown()
                   main.MenuDateiZuletztGeöffnetToolStripMenuItem.ShowDropDown()
                   danach = main.MRU1ToolStripMenuItem.Available
               End Sub, shown:=True)
        Assert.Equal(kopie, erster)
        Assert.Equal(kopie, geoeffnet)
        Assert.False(danach)
    End Sub

    ' Datei > Beispiel öffnen: the example the build puts beside the program.
    <Fact>
    Public Sub BeispielOeffnen_ForderungKostenZahlung()
        Dim typen As PT() = Nothing, zahlungen, kosten As Decimal
        OnMain(Sub(main)
                   main.BeispielÖffnenToolStripMenuItem.PerformClick()
                   typen = Saved(App.Session.ActiveDocument).Select(Function(p) p.PostingType).ToArray()
                   zahlungen = App.Session.ActiveDocument.SumOfPayments()
                   kosten = App.Session.ActiveDocument.SumOfCosts()
               End Sub)
        Assert.Equal({PT.Forderungsänderung, PT.unverzinslicheKosten, PT.Zahlung}, typen)
        Assert.Equal(800D, zahlungen)
        Assert.Equal(45D, kosten)
    End Sub

    ' The case folder chosen in Daten > Akten-Verzeichnis (the dialog starts in the statement's folder) is kept in
    ' the statement and shown as the link; the documents view lists its PDF.
    <Fact>
    Public Sub AktePfad_WirdInDerForderungsaufstellungGespeichert()
        Dim f = Statement("a.367")
        File.WriteAllText(Path.Combine(_dir, "Brief.pdf"), "%PDF")
        Dim link As String = "", gespeichert As String = "", akte As List(Of String) = Nothing
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.AktePfadToolStripMenuItem.PerformClick()
                   link = main.LinkAktePfad.Text
                   main.MenuAnsichtDokumenteToolStripMenuItem.PerformClick()
                   With main.UcViewDocuments1
                       .TabControlDokumente.SelectedTabPage = .TabPageAktePfad
                       akte = CType(.GridControlAktePfad.DataSource, IEnumerable).Cast(Of GARDALOR.EVVONEX.DocServer.DocumentLink).Select(Function(l) l.Dateiname).ToList
                   End With
                   App.FaApplication.FileSave()
                   gespeichert = Server.NewSession(False).Open(f, "", True, True).Head.AktePfad
               End Sub,
               Sub(dlg) Click(dlg, "OK"), shown:=True)
        Assert.Equal(_dir, link.TrimEnd("/"c))
        Assert.Equal(link, gespeichert)
        Assert.Equal({"Brief.pdf"}, akte)
    End Sub

    ' The command line: the named statement, one -posting line split as a shell passes it, -saveas
    ' and -export. The copy holds the posting, the original stays as it was.
    <Theory>
    <InlineData("Forderung, 01.04.2025, 251.70, 8.00%üB, ""Rechnung vom 07.01.""", PT.Forderungsänderung, 251.7, 8, Mode.EZB, "Rechnung vom 07.01.")>
    <InlineData("Forderung, 01.04.2025, 233.93", PT.Forderungsänderung, 233.93, 5, Mode.EZB, "Forderung")>
    <InlineData("Kosten, 01.04.2025, 511.00, ""Anwaltskosten""", PT.unverzinslicheKosten, 511, 0, Mode.None, "Anwaltskosten")>
    <InlineData("Zahlung, 01.04.2025, 1000.70", PT.Zahlung, 1000.7, 0, Mode.None, "Zahlung")>
    <InlineData("ZahlungHF, 01.04.2025, 511.00", PT.ZahlungAufHF, 511, 0, Mode.None, "Zahlung auf Hauptforderung")>
    <InlineData("ZinsänderungHF, 01.04.2025, 9.00%", PT.Zinsänderung, 0, 9, Mode.Fixed, "Zinsänderung")>
    Public Sub Kommandozeile_PostingSaveAsExport(zeile As String, typ As PT, betrag As Double, zins As Double, art As Mode, text As String)
        Dim f = Statement("a.367"), kopie = Path.Combine(_dir, "b.367"), csv = Path.Combine(_dir, "b.csv"), pdf = Path.Combine(_dir, "b.pdf")
        Dim args As New List(Of String) From {f, "-posting"}
        args.AddRange(("'" & zeile & "'").Split(" "c))
        args.AddRange({"-saveas", kopie, "-export", csv, "-printpdf", pdf})
        Dim neu As JournalPosting = Nothing, original As Integer
        OnMain(Sub(main)
                   App.ReadCommandLine(args)
                   main.RunCommandLine()
                   ' The fixture ends on 16.03.2025: the new posting comes last.
                   neu = Saved(Server.NewSession(False).Open(kopie, "", True, True)).Last()
                   original = Saved(Server.NewSession(False).Open(f, "", True, True)).Count
               End Sub)
        Assert.Equal(typ, neu.PostingType)
        Assert.Equal(CDec(betrag), neu.Amount)
        Assert.Equal(CDec(zins), neu.InterestRateValue)
        Assert.Equal(art, neu.InterestType)
        ' An interest change is booked at the end of the day before, its text names the day.
        Assert.StartsWith(text, neu.Text)
        Assert.Equal(3, original)
        ' Header and the four saved postings (the fifth line is the temporary interest to today).
        Assert.Equal(5, File.ReadAllLines(csv).Count(Function(l) Not l.Contains("Zinsen bis heute")))
        ' The PDF of the statement lists the new posting's day.
        Assert.Contains("01.04.2025", OutputTests.PdfText(pdf))
    End Sub

    ' The command line: -import of payments out of date order, then -export. The running totals
    ' follow the dates (the payment of 05.01. comes before the claim) and match the export of the
    ' statement the run saved.
    <Fact>
    Public Sub Kommandozeile_ImportExport_SaldenInDatumsfolge()
        Dim f = Statement("a.367"), import = Path.Combine(_dir, "zahlungen.csv"), csv = Path.Combine(_dir, "a.csv"), gespeichert = Path.Combine(_dir, "b.csv")
        File.WriteAllLines(import, {"Rechnung,Schuldner,Faellig,Betrag,Zins,Art", "Z2,Beispielmann,10.04.2025,-250,,", "Z1,Beispielmann,05.01.2025,-50,,"})
        OnMain(Sub(main)
                   App.ReadCommandLine({f, "-import", import, "-export", csv})
                   main.RunCommandLine()
               End Sub)
        OnMain(Sub(main)
                   App.FaApplication.OpenFile(f, FaApplication.openMergeEnum.Open)
                   main.ExportCsv(gespeichert)
               End Sub)
        Dim lines = File.ReadAllLines(csv)
        Assert.Matches("^""05\.01\.2025"";.*;""-50,00""$", lines(1))
        Assert.Matches("^""15\.01\.2025"";.*;""1\.450,00""$", lines(2))
        Assert.Equal(File.ReadAllLines(gespeichert), lines)
    End Sub

End Class
