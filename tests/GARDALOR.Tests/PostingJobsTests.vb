Imports System.Globalization
Imports System.IO
Imports System.Reflection
Imports System.Windows.Forms
Imports GARDALOR.EVVONEX.DocServer
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum
Imports Grp = GARDALOR.EVVONEX.DocServer.AccountGroup.AccountGroupEnum

''' <summary>
''' Part 006, the posting jobs of the main window: frmMain is made and shown on an STA thread of its
''' own (My.Application is per thread) with a new statement as the wizard leaves it, and driven
''' through the Buchungen menu, the journal and the editors; the dialogs they open are answered
''' from Application.Idle as a user would. The statement: 1.000 EUR claim at 10 % of 01.03.2024
''' and 50 EUR costs of the same day; 30 days to 31.03.2024 give 8,20 EUR interest (1.000 x 10 % x
''' 30/366), 31 days to 01.04.2024 give 8,47 EUR.
''' </summary>
Public Class PostingJobsTests
    Implements IDisposable

    Private ReadOnly _dir As String = Path.Combine(Path.GetTempPath(), "PostingJobsTests_" & Guid.NewGuid().ToString("N"))

    Public Sub New()
        Directory.CreateDirectory(_dir)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(_dir, True)
    End Sub

    ''' <summary>
    ''' A new statement with the claim and the costs, shown as the wizard's Übernehmen shows it.
    ''' </summary>
    Private Shared Function NewStatement() As Document
        Dim doc As Document = App.Session.NewActiveDocument()
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.Forderungsänderung, 1000D, 10D, Mode.Fixed, "Hauptforderung")
        PostingFactory.CreateAndAddJournalPosting(doc, #3/1/2024#, PT.unverzinslicheKosten, 50D, 0D, Mode.None, "Mahnkosten")
        App.FaApplication.DocOpened(doc)
        Return doc
    End Function

    ''' <summary>The text a message box shows (Mono keeps it in a field of its form).</summary>
    Private Shared Function MessageText(f As Form) As String
        Dim texts As New List(Of String)
        Dim t As Type = f.GetType
        While t IsNot Nothing
            For Each fi In t.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.DeclaredOnly)
                If fi.FieldType Is GetType(String) Then texts.Add(CStr(fi.GetValue(f)))
            Next
            t = t.BaseType
        End While
        Return String.Join(vbLf, texts.Where(Function(s) s IsNot Nothing))
    End Function

    Private Shared Function JournalEditor(main As frmMain) As ucEditBuchung
        Return AllControls(main.UcViewJournal1).OfType(Of ucEditBuchung).Single(Function(c) c.Visible)
    End Function

    Private Shared Sub Focus(main As frmMain, p As JournalPosting)
        With main.UcViewJournal1.DataGridView367
            .CurrentCell = .Rows.Cast(Of DataGridViewRow).Single(Function(r) CStr(r.Cells("ID").Value) = p.ID).Cells("Datum")
        End With
    End Sub

    ' Buchungen > Neue Buchung > Zahlung, 100 EUR on 31.03.2024: § 367 BGB settles the costs, then
    ' the interest, then the main claim; the journal shows the payment with the sums recomputed.
    <Fact>
    Public Sub Zahlung_AusDemMenue_Verrechnung367()
        Dim z As JournalPosting = Nothing, zeilen As Integer, zahlungen As String = ""
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.ZahlungToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   ed.dtpDatum.Value = #3/31/2024#
                   ed.txtBetrag.Text = "100"
                   ed.btnOK.PerformClick()
                   z = doc.Journal.GetAllListEntries.Single(Function(p) p.PostingType = PT.Zahlung)
                   zeilen = main.UcViewJournal1.DataGridView367.Rows.Count
                   zahlungen = main.UcViewJournal1.txtZahlungen.Text
               End Sub, shown:=True)
        Assert.Equal(100D, z.Amount)
        Assert.Equal(50D, z.ConsumptionList.Value(Grp.Costs).Credit)
        Assert.Equal(8.2D, z.ConsumptionList.Value(Grp.MainDebitInterest).Credit)
        Assert.Equal(41.8D, z.ConsumptionList.Value(Grp.MainDebit).Credit)
        Assert.Equal(3, zeilen)
        Assert.Equal("100,00", zahlungen)
    End Sub

    ' Buchungen > Neue Buchung > Zahlung auf Hauptforderung, 100 EUR on 31.03.2024, before a payment
    ' of 30.04.2024: the allocation offers the main claim and the payment settles it alone; the
    ' 30 days after it bear interest on the 900 EUR left (900 x 10 % x 30/366 = 7,38).
    <Fact>
    Public Sub ZahlungAufHF_MindertHauptforderungUndZinsen()
        Dim z As JournalPosting = Nothing, spaeter As JournalPosting = Nothing, gruppe As Object = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   spaeter = PostingFactory.CreateAndAddJournalPosting(doc, #4/30/2024#, PT.Zahlung, 10D, 0D, Mode.None, "Rate")
                   main.ZahlungAufHauptforderungToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   gruppe = ed.UcEditReferences1.UcEditReference1.cboAccountGroup.SelectedValue
                   ed.dtpDatum.Value = #3/31/2024#
                   ed.txtBetrag.Text = "100"
                   ed.btnOK.PerformClick()
                   z = doc.Journal.GetAllListEntries.Single(Function(p) p.PostingType = PT.ZahlungAufHF)
               End Sub, shown:=True)
        Assert.Equal(Grp.MainDebit, CType(gruppe, Grp))
        Assert.Equal(100D, z.ConsumptionList.Value(Grp.MainDebit).Credit)
        Assert.Equal(0D, z.ConsumptionList.Value(Grp.Costs).Credit)
        Assert.Equal(7.38D, spaeter.NewInterests.Value(Grp.MainDebitInterest).Debit)
    End Sub

    ' A payment of 100 EUR allocated in its editor to the chosen claim (the claim ticked in the
    ' allocation grid, clicked as a mouse click raises it, then OK) settles that claim instead of
    ' the costs; Info on the claim lists the payment, and its button removes the allocation. The
    ' grid shows the claim's date of the claim (F-Datum).
    <Fact>
    Public Sub Zahlung_AufGewaehlteForderung_InfoListetSie()
        Dim z As JournalPosting = Nothing, hf As Decimal, gelistet As New List(Of String), danach As Integer = -1, fDatum As Object = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   Dim claim = doc.Journal.GetAllListEntries.First
                   claim.DateDebit = #2/20/2024#
                   main.ZahlungToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   ed.dtpDatum.Value = #3/31/2024#
                   ed.txtBetrag.Text = "100"
                   Dim ref = ed.UcEditReferences1.UcEditReference1
                   ref.cboAccountGroup.SelectedValue = CInt(Grp.MainDebit)
                   fDatum = ref.DataGridView1.Rows(0).Cells("ForderungsDatum").Value
                   ref.DataGridView1.Focus()
                   For Each klick In {"OnCellClick", "OnCellContentClick"}
                       GetType(DataGridView).GetMethod(klick, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ref.DataGridView1, {New DataGridViewCellEventArgs(0, 0)})
                   Next
                   ed.btnOK.Focus()
                   ed.btnOK.PerformClick()
                   z = doc.Journal.GetAllListEntries.Single(Function(p) p.PostingType = PT.Zahlung)
                   hf = z.ConsumptionList.Value(Grp.MainDebit).Credit
                   Focus(main, claim)
                   main.UcViewJournal1.InfoToolStripMenuItem.PerformClick()
                   danach = doc.AccountManager.GetExplicitJournalReferencesTo(claim).Count
               End Sub,
               Sub(f)
                   If TypeOf f Is frmBuchungVerrechnung Then
                       gelistet.AddRange(DirectCast(f, frmBuchungVerrechnung).DataGridView1.Rows.Cast(Of DataGridViewRow).Select(Function(r) CStr(r.Cells("Text").Value)))
                       Click(f, "Alle ausdrücklichen Verrechnungen löschen")
                   Else
                       Click(f, "OK")
                   End If
               End Sub, shown:=True)
        Assert.Equal(100D, hf)
        Assert.Equal(#2/20/2024#, fDatum)
        Assert.Equal({z.Text}, gelistet)
        Assert.Equal(0, danach)
    End Sub

    ' Buchung bearbeiten on the payment of 31.05.2024 (50 EUR), its date moved to 31.03.2024: the
    ' journal shows it before the payment of 30.04.2024 (100 EUR), each rest booked in that order:
    ' 1.050 + 8,20 interest - 50 = 1.008,20, then + 8,20 interest - 100 = 916,40.
    <Fact>
    Public Sub Bearbeiten_DatumVerschoben_JournalSortiertUndNeuBerechnet()
        Dim zeilen As List(Of String) = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   PostingFactory.CreateAndAddJournalPosting(doc, #4/30/2024#, PT.Zahlung, 100D, 0D, Mode.None, "Rate April")
                   Dim z = PostingFactory.CreateAndAddJournalPosting(doc, #5/31/2024#, PT.Zahlung, 50D, 0D, Mode.None, "Rate Mai")
                   App.FaApplication.DocOpened(doc)
                   Focus(main, z)
                   main.MenuBuchungBearbeitenToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   ed.dtpDatum.Value = #3/31/2024#
                   ed.btnOK.PerformClick()
                   zeilen = main.UcViewJournal1.DataGridView367.Rows.Cast(Of DataGridViewRow).Skip(2).Select(Function(r) CStr(r.Cells("Bezeichnung").Value) & " " & CStr(r.Cells("Rest").Value)).ToList
               End Sub, shown:=True)
        Assert.Equal({"Rate Mai 1.008,20", "Rate April 916,40"}, zeilen)
    End Sub

    ' Buchungen > Neue Buchung > Zinstitulierung, in the editor last used for a payment on the main
    ' claim: the allocation offers the interest groups, and the titling of the main claim's
    ' interest is booked.
    <Fact>
    Public Sub Zinstitulierung_NachZahlungAufHF_BeziehtSichAufHfZinsen()
        Dim tit As JournalPosting = Nothing, angeboten As List(Of String) = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.ZahlungAufHauptforderungToolStripMenuItem.PerformClick()
                   JournalEditor(main).btnCancel.PerformClick()
                   main.ZinstitulierungToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   ed.dtpDatum.Value = #3/31/2024#
                   Dim cbo = ed.UcEditReferences1.UcEditReference1.cboAccountGroup
                   angeboten = DirectCast(cbo.DataSource, DataTable).Rows.Cast(Of DataRow).Select(Function(r) CStr(r("Display"))).ToList
                   cbo.SelectedValue = CInt(Grp.MainDebitInterest)
                   ed.btnOK.PerformClick()
                   tit = doc.Journal.GetAllListEntries.SingleOrDefault(Function(p) p.PostingType = PT.Zinstitulierung)
               End Sub, shown:=True)
        Assert.Equal({"(auf) HF-Zinsen", "(auf) Kosten-Zinsen"}, angeboten)
        Assert.NotNull(tit)
        Assert.Equal(Grp.MainDebitInterest, tit.GetReferenceCluster.GetReferenceGroups(0).Group)
    End Sub

    ' "Weiter" in a new posting: without a licence key the demo check refuses, shows the demo-end
    ' dialog, keeps the saved posting and closes the editor. The code behind the check, called
    ' directly, goes on with a copy of the saved posting under a new id and without text.
    <Theory>
    <InlineData(False)>
    <InlineData(True)>
    Public Sub Weiter_DemoSperreUndNaechsteBuchung(hinterDerSperre As Boolean)
        Dim dialoge As New List(Of String)
        Dim gespeichert As JournalPosting = Nothing, naechste As JournalPosting = Nothing, offen As Boolean
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.ForderungsänderungToolStripMenuItem.PerformClick()
                   Dim ed = JournalEditor(main)
                   ed.dtpDatum.Value = #4/1/2024#
                   ed.txtBetrag.Text = "250"
                   ed.cboBezeichnung.Text = "Miete April"
                   If hinterDerSperre Then
                       Dim saved = CBool(GetType(ucEditBuchung).GetMethod("SaveData", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(ed, New Object() {True}))
                       Assert.True(saved)
                       Assert.True(ed.ContinueWithNext())
                   Else
                       ed.btnNext.PerformClick()
                   End If
                   gespeichert = doc.Journal.GetAllListEntries.Single(Function(p) p.Text = "Miete April")
                   naechste = ed.Buchung
                   offen = ed.Visible
               End Sub,
               Sub(f)
                   dialoge.Add(f.GetType.Name)
                   If TypeOf f Is frmDemoEndModern Then f.Close() Else Click(f, "OK")
               End Sub, shown:=True)
        Assert.Equal(250D, gespeichert.Amount)
        Assert.Equal(#4/1/2024#, gespeichert.Date)
        If hinterDerSperre Then
            Assert.DoesNotContain("frmDemoEndModern", dialoge)
            Assert.True(offen)
            Assert.NotEqual(gespeichert.ID, naechste.ID)
            Assert.Equal(PT.Forderungsänderung, naechste.PostingType)
            Assert.Equal(250D, naechste.Amount)
            Assert.Equal("", naechste.Text)
        Else
            Assert.Equal({"frmDemoEndModern"}, dialoge)
            Assert.False(offen)
        End If
    End Sub

    ' Buchungen > Buchung duplizieren on the claim: the copy is saved with an id of its own;
    ' Buchung löschen on the copy, answered Yes, leaves the first two postings.
    <Fact>
    Public Sub Duplizieren_EigeneId_Loeschen()
        Dim ids As List(Of String) = Nothing, nachDuplizieren As List(Of JournalPosting) = Nothing, frage As String = ""
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   Dim claim = doc.Journal.GetAllListEntries.First
                   ids = doc.Journal.GetAllListEntries.Select(Function(p) p.ID).ToList
                   Focus(main, claim)
                   main.MenuBuchungDuplizierenToolStripMenuItem.PerformClick()
                   JournalEditor(main).btnOK.PerformClick()
                   nachDuplizieren = doc.Journal.GetAllListEntries.ToList
                   Focus(main, nachDuplizieren.Single(Function(p) Not ids.Contains(p.ID)))
                   main.MenuBuchungLöschenToolStripMenuItem.PerformClick()
                   Assert.Equal(ids, doc.Journal.GetAllListEntries.Select(Function(p) p.ID).ToList)
               End Sub,
               Sub(f)
                   frage = MessageText(f)
                   Click(f, "Yes")
               End Sub, shown:=True)
        Assert.Equal(3, nachDuplizieren.Count)
        Dim kopie = nachDuplizieren.Single(Function(p) Not ids.Contains(p.ID))
        Assert.Equal(PT.Forderungsänderung, kopie.PostingType)
        Assert.Equal(1000D, kopie.Amount)
        Assert.Contains("löschen wollen?", frage)
    End Sub

    ' Buchung als automatische Buchung anlegen on a payment of 50 EUR (01.04.2024): monthly from its
    ' date. The instalment calculator then splits the open 1.008,47 EUR (1.050 + 8,47 interest to
    ' 01.04. - 50) into 12 rates of 85 EUR (rounded up): 11 monthly ones and a last one of 73,47.
    <Fact>
    Public Sub AutomatischeBuchung_UndRatenplan()
        Dim regel As List(Of RegularPosting) = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   Dim z = PostingFactory.CreateAndAddJournalPosting(doc, #4/1/2024#, PT.Zahlung, 50D, 0D, Mode.None, "Rate")
                   App.FaApplication.DocOpened(doc)
                   Focus(main, z)
                   main.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.PerformClick()
                   Click(AllControls(main.UcViewRegularPostings1).OfType(Of ucEditRegularPosting).Single(Function(c) c.Visible), "OK")
                   main.UcViewRegularPostings1.btnCalcAmortization.PerformClick()
                   regel = doc.RegularPostings.GetAllListEntries.ToList
               End Sub,
               Sub(f)
                   If TypeOf f Is dxRateBerechnen Then Click(f, "Als automatische Buchungen übernehmen")
               End Sub, shown:=True)
        Assert.Equal(3, regel.Count)
        Assert.Equal({"Zahlung", "Zahlung", "Zahlung"}, regel.Select(Function(r) r.PostingType.ToString))
        Assert.Equal({50D, 85D, 73.47D}, regel.Select(Function(r) r.Amount))
        Assert.Equal(#4/1/2024#, regel(0).Repitition.NextDate)
        Assert.Equal({1, 1, 0}, regel.Select(Function(r) r.Repitition.CycleUnits))
        Assert.Equal(regel(1).Repitition.NextDate.AddMonths(10), regel(1).Repitition.LastDate.Value)
        Assert.Equal(regel(1).Repitition.NextDate.AddMonths(11), regel(2).Repitition.NextDate)
    End Sub

    ' Automatische Buchung bearbeiten on the first of three, then Nächste twice: the editor shows
    ' the second, then the third.
    <Fact>
    Public Sub AutomatischeBuchungen_NaechsteZweimal()
        Dim texte As New List(Of String)
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   For Each t In {"Rate 1", "Rate 2", "Rate 3"}
                       Dim rp = PostingFactory.CreateEmptyRegularPosting(doc)
                       rp.PostingType = PT.Zahlung : rp.Amount = 100D : rp.Text = t : rp.Date = #1/15/2024#
                       rp.Repitition.NextDate = #1/15/2024# : rp.Repitition.Cycle = DateInterval.Month : rp.Repitition.CycleUnits = 1
                       doc.RegularPostings.Add(rp)
                   Next
                   App.FaApplication.DocOpened(doc)
                   main.AutomatischeBuchungenZahlungsplanToolStripMenuItem.PerformClick()
                   With main.UcViewRegularPostings1.DataGridView367
                       .CurrentCell = .Rows(0).Cells("Datum")
                   End With
                   App.FaApplication.EditActiveRegular()
                   Dim ed = AllControls(main.UcViewRegularPostings1).OfType(Of ucEditRegularPosting).Single(Function(c) c.Visible)
                   texte.Add(ed.Buchung.Text)
                   Click(ed, ">> Nächste")
                   texte.Add(ed.Buchung.Text)
                   Click(ed, ">> Nächste")
                   texte.Add(ed.Buchung.Text)
               End Sub, shown:=True)
        Assert.Equal("Rate 1|Rate 2|Rate 3", String.Join("|", texte))
    End Sub

    ' Three suggested payments (January to March 2024 of a monthly automatic payment): the one
    ' marked alone (X) is taken over, the current one deleted, the rest taken over by the menu.
    <Fact>
    Public Sub VorliegendeBuchungen_UebernehmenUndLoeschen()
        Dim schritte As New List(Of String)
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   Dim rp = PostingFactory.CreateEmptyRegularPosting(doc)
                   rp.PostingType = PT.Zahlung : rp.Amount = 100D : rp.Text = "Rate" : rp.Date = #1/15/2024#
                   rp.Repitition.NextDate = #1/15/2024# : rp.Repitition.Cycle = DateInterval.Month : rp.Repitition.CycleUnits = 1
                   rp.Repitition.LastDate = #3/15/2024# : rp.Repitition.Active = True
                   doc.RegularPostings.Add(rp)
                   doc.CreateSuggestions(Today)
                   App.FaApplication.DocOpened(doc)
                   Dim stand = Sub(name As String) schritte.Add(name & ": " & String.Join(",", doc.Journal.GetAllListEntries.Where(Function(p) p.PostingType = PT.Zahlung).Select(Function(p) Format(p.Date, "MM"))) &
                                                               " | " & String.Join(",", doc.SuggestedPostings.GetAllListEntries.Select(Function(p) Format(p.Date, "MM"))))
                   stand("vorher")
                   main.btnSelectNone.PerformClick()
                   main.DataGridViewSuggestedPostings.Rows(1).Cells("Übernehmen").Value = True
                   main.btnImportSuggestions.PerformClick()
                   stand("X übernommen")
                   main.DataGridViewSuggestedPostings.CurrentCell = main.DataGridViewSuggestedPostings.Rows(0).Cells("Datum")
                   main.AktuelleBuchungLöschenToolStripMenuItem.PerformClick()
                   stand("aktuelle gelöscht")
                   main.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.PerformClick()
                   stand("alle übernommen")
               End Sub, shown:=True)
        Assert.Equal({"vorher:  | 01,02,03", "X übernommen: 02 | 01,03", "aktuelle gelöscht: 02 | 03", "alle übernommen: 02,03 | "}, schritte)
    End Sub

    ' Alle Buchungen löschen asks first: Yes empties the journal, No keeps it.
    <Theory>
    <InlineData("Yes", 0)>
    <InlineData("No", 2)>
    Public Sub AlleBuchungenLoeschen_NachFrage(antwort As String, bleiben As Integer)
        Dim anzahl As Integer = -1, frage As String = ""
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.AlleBuchungenLöschenToolStripMenuItem.PerformClick()
                   anzahl = doc.Journal.Count
               End Sub,
               Sub(f)
                   frage = MessageText(f)
                   Click(f, antwort)
               End Sub, shown:=True)
        Assert.Equal(bleiben, anzahl)
        Assert.Contains("alle 2 Buchungen", frage)
    End Sub

    ' Buchungen importieren: a file of a claim and a payment in the standard format (comma) and in
    ' the special one (semicolon) adds both to the journal, after the question whether to save the
    ' changed statement first (No). The saved import definition goes through the Jet text driver,
    ' which Mono lacks: an error is shown and nothing is imported.
    <Theory>
    <InlineData("CSV", ",", 4)>
    <InlineData("Kirmes", ";", 4)>
    <InlineData("Importdefinition", ",", 2)>
    Public Sub CsvImport_LandetImJournal(menu As String, trenner As String, anzahl As Integer)
        Dim datei = Path.Combine(_dir, "buchungen.csv")
        File.WriteAllText(datei, String.Join(vbCrLf, {"Rechnung|Schuldner|Faellig|Betrag|Zins|Art",
                                                     "R7|Muster GmbH|01.04.2024|""300,00""|5|1",
                                                     "Z7|Muster GmbH|15.04.2024|-80||"}).Replace("|", trenner))
        Dim postings As List(Of JournalPosting) = Nothing, fehler As Boolean
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   Select Case menu
                       Case "CSV" : main.CSVToolStripMenuItem.PerformClick()
                       Case "Kirmes" : main.CSVFormatspeziellerImportToolStripMenuItem.PerformClick()
                       Case Else : main.CSVDateiToolStripMenuItem.PerformClick()
                   End Select
                   postings = App.Session.ActiveDocument.Journal.GetAllListEntries.ToList
               End Sub,
               Sub(f)
                   Dim namen = AllControls(f).OfType(Of ComboBox).Where(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).ToList
                   If AllControls(f).OfType(Of Button).Any(Function(b) b.Text.Replace("&", "") = "Open") AndAlso namen.Count > 0 Then
                       namen(0).Text = datei
                       Click(f, "Open")
                   ElseIf MessageText(f).Contains("gespeichert werden?") Then
                       Click(f, "No")
                   Else
                       fehler = MessageText(f).Contains("schema.ini") OrElse AllControls(f).Any(Function(c) If(c.Text, "").Contains("schema.ini"))
                   End If
               End Sub, shown:=True)
        Assert.Equal(anzahl, postings.Count)
        If anzahl = 4 Then
            Assert.Equal({#4/1/2024#, #4/15/2024#}, postings.Skip(2).Select(Function(p) p.Date))
            Assert.Equal({"Forderungsänderung", "Zahlung"}, postings.Skip(2).Select(Function(p) p.PostingType.ToString))
            Assert.Equal(300D, postings(2).Amount)
        Else
            Assert.True(fehler)
        End If
    End Sub

    ' Buchungen > Standard-Prozesskosten, value in dispute 10.000 EUR, first instance: lawyer 1,3
    ' Verfahrensgebühr + 1,2 Terminsgebühr (VV 3104) + 20 EUR flat rate + 19 % VAT, court 3,0 fees. Booked
    ' today the tables of 2025 apply (single fee 652 / 283 EUR); a booking date of 01.01.2024
    ' takes those of 2021 (614 / 266 EUR).
    <Theory>
    <InlineData("", 1963.5, 849)>       ' (847,60 + 782,40 + 20) x 1,19
    <InlineData("01.01.2024", 1850.45, 798)>    ' (798,20 + 736,80 + 20) x 1,19
    Public Sub Prozesskosten_BuchtGebuehrenNachTabelle(buchungsdatum As String, anwalt As Double, gericht As Double)
        Dim datum As Date = If(buchungsdatum = "", Today, Date.ParseExact(buchungsdatum, "dd.MM.yyyy", CultureInfo.InvariantCulture))
        Dim kosten As List(Of JournalPosting) = Nothing
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.PerformClick()
                   kosten = doc.Journal.GetAllListEntries.Where(Function(p) p.Text <> "Hauptforderung" AndAlso p.Text <> "Mahnkosten").ToList
               End Sub,
               Sub(f)
                   Dim g = TryCast(f, frmGebuehrenErfassen)
                   If g Is Nothing Then Exit Sub
                   g.dtpBuchungsDatum.Value = datum
                   g.txtStreitwert.Text = "10000"
                   g.btnOK.PerformClick()
               End Sub, shown:=True)
        Assert.Equal({CDec(anwalt), CDec(gericht)}, kosten.Select(Function(p) p.Amount))
        Assert.Equal({datum, datum}, kosten.Select(Function(p) p.Date))
        Assert.Equal({"unverzinslicheKosten", "unverzinslicheKosten"}, kosten.Select(Function(p) p.PostingType.ToString))
    End Sub

    ' A court amount that can't be read keeps the dialog from booking: the lawyer fee checked before
    ' it is taken out of the journal again.
    <Fact>
    Public Sub Prozesskosten_GerichtskostenUnlesbar_NichtsGebucht()
        Dim kosten As Integer = -1, meldung As String = ""
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   main.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.PerformClick()
                   kosten = doc.Journal.GetAllListEntries.Where(Function(p) p.Text <> "Hauptforderung" AndAlso p.Text <> "Mahnkosten" AndAlso Not p.IsTemporary).Count
               End Sub,
               Sub(f)
                   Dim g = TryCast(f, frmGebuehrenErfassen)
                   If g Is Nothing Then
                       meldung = MessageText(f)
                       f.Close()
                   Else
                       g.txtStreitwert.Text = "10000"
                       g.txtGerichtsGebuehr.Text = "abc"
                       g.btnOK.PerformClick()
                   End If
               End Sub, shown:=True)
        Assert.Contains("Gerichtskosten", meldung)
        Assert.Equal(0, kosten)
    End Sub

    ' The sheet copied for Word: the HTML clipboard format counts its offsets in UTF-8 bytes, so the
    ' fragment, with its umlauts and euro signs, ends where the table ends.
    <Fact>
    Public Sub Prozesskosten_TabelleInDieZwischenablage()
        Dim html As String = ""
        OnMain(Sub(main)
                   NewStatement()
                   main.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.PerformClick()
               End Sub,
               Sub(f)
                   Dim g = TryCast(f, frmGebuehrenErfassen)
                   If g Is Nothing Then
                       f.Close()
                   Else
                       g.txtStreitwert.Text = "10000"
                       ClickItem(g.btnCopySheet)
                       html = CStr(Clipboard.GetData(DataFormats.Html))
                       g.Close()
                   End If
               End Sub, shown:=True)
        Dim bytes = System.Text.Encoding.UTF8.GetBytes(html)
        Dim offset = Function(name As String) CInt(Text.RegularExpressions.Regex.Match(html, name & ":(\d+)").Groups(1).Value)
        Dim fragment = System.Text.Encoding.UTF8.GetString(bytes, offset("StartFragment"), offset("EndFragment") - offset("StartFragment"))
        Assert.StartsWith("<Table", fragment)
        Assert.EndsWith("</table>" & vbNewLine, fragment)
        Assert.Contains("Verfahrensgebühr", fragment)
    End Sub

    ' Automatisierte Änderungen im Journal: a claim changed without booking the journal again
    ' (1.000 to 2.000 EUR) shows its old and new rest; a booked journal shows no change.
    <Theory>
    <InlineData(True, "Restschuld: 1.000,00")>
    <InlineData(False, "nichts geändert")>
    Public Sub AutomatisierteAenderungen_ZeigenWasDieNeuberechnungAendert(aendern As Boolean, erwartet As String)
        Dim meldung As String = "", rest As Decimal
        OnMain(Sub(main)
                   Dim doc = NewStatement()
                   If aendern Then doc.Journal.GetAllListEntries.First.Amount = 2000D
                   main.AutomatisierteÄnderungenToolStripMenuItem.PerformClick()
                   rest = doc.SumOverall
               End Sub,
               Sub(f)
                   meldung = MessageText(f)
                   Click(f, "OK")
               End Sub, shown:=True)
        Assert.Contains(erwartet, meldung)
        If aendern Then
            Assert.Contains("Restschuld: 2.000,00", meldung)
            Assert.Equal(2050D, rest)
        End If
    End Sub

    ' The calculator (Buchung bearbeiten > Taschenrechner): an operator changed before digits,
    ' C after a decimal entry, digits after ±, and a button clicked after a keypad operator.
    <Theory>
    <InlineData("5 X + 3 =", "8")>
    <InlineData("1 , 5 C 2 3 =", "23")>
    <InlineData("1 2 ± 3 =", "-123")>
    <InlineData("6 [Add] 4 =", "10")>
    Public Sub Taschenrechner_Rechnet(tasten As String, ergebnis As String)
        Dim anzeige As String = Nothing
        OnSta(Sub()
                  Using f As New frmCalc
                      f.txtNumber.Text = ""
                      f.Show()
                      System.Windows.Forms.Application.DoEvents()
                      For Each t In tasten.Split(" "c)
                          If t = "[Add]" Then
                              For Each m In {"OnKeyDown", "OnKeyUp"}
                                  GetType(Control).GetMethod(m, BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(f, {New KeyEventArgs(Keys.Add)})
                              Next
                          Else
                              f.Controls.OfType(Of Button).First(Function(b) b.Text = t).PerformClick()
                          End If
                      Next
                      anzeige = f.txtNumber.Text
                      f.Close()
                  End Using
              End Sub)
        Assert.Equal(ergebnis, anzeige)
    End Sub

End Class
