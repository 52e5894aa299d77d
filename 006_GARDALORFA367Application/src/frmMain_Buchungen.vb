''' <summary>
''' The Buchungen menu: new postings of each kind, edit / duplicate / delete the focused posting,
''' automatic (regular) postings, the suggested ("vorliegende") postings, deleting all postings,
''' the CSV import, the fee dialog and the automated changes of a recalculation; and what the
''' main window does while the journal, the regular postings or a suggested posting are edited.
''' </summary>
Partial Public Class frmMain

    ''' <summary>
    ''' The views' events reach this form through the WithEvents fields.
    ''' </summary>
    Private Sub frmMain_Buchungen_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Assigning the views to the WithEvents fields attaches every handler below that names
        ' _viewJournal or _viewRegularPostings; until Load runs, events from these views reach
        ' none of them. Elsewhere the same controls are used directly as UcViewJournal1 and
        ' UcViewRegularPostings1.
        _viewJournal = UcViewJournal1
        _viewRegularPostings = UcViewRegularPostings1
    End Sub

    ''' <summary>
    ''' The items follow the current view and the suggested postings present when the menu opens.
    ''' </summary>
    Private Sub MenuBuchungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenToolStripMenuItem.Click
        ' The enabled state is worked out again on each click of the menu, so it reflects whether
        ' a document is open at that moment.
        EnableMenuItem(MenuBuchungenToolStripMenuItem, _session.ActiveDocument IsNot Nothing, True)
    End Sub

#Region "New journal postings"

    Private Sub MenuBuchungenNeueStandardbuchungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenNeueStandardbuchungToolStripMenuItem.Click
        ' Unlike the regular-posting items below, this path does not check for an open document
        ' first.
        UcViewJournal1.NewStandardBuchung()
    End Sub

    Private Sub ForderungsänderungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForderungsänderungToolStripMenuItem.Click
        ' An empty text leaves the posting text to NewBuchung; of the items in this region, only
        ' the cost items pass a text of their own.
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.Forderungsänderung, "")
    End Sub

    Private Sub ZahlungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZahlungToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.Zahlung, "")
    End Sub

    Private Sub ZahlungAufHauptforderungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZahlungAufHauptforderungToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.ZahlungAufHF, "")
    End Sub

    Private Sub ZinsänderungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinsänderungToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.Zinsänderung, "")
    End Sub

    Private Sub ZinstitulierungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinstitulierungToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.Zinstitulierung, "")
    End Sub

    Private Sub ZinsverjährungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinsverjährungToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.Zinsverjährung, "")
    End Sub

    Private Sub ZinsenBisHeuteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinsenBisHeuteToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.ZinsenBisHeute, "")
    End Sub

    ''' <summary>
    ''' The cost items are non-interest costs with the text of the posting editor's list.
    ''' </summary>
    Private Sub GerichtsvolzieherkostenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerichtsvolzieherkostenToolStripMenuItem.Click
        ' All five cost items create the same posting type, unverzinslicheKosten, and differ only
        ' in this text, so any code that must tell them apart has to read the text.
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.unverzinslicheKosten, "Gerichtsvollzieher-Kosten")
    End Sub

    Private Sub ZVGebührenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZVGebührenToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.unverzinslicheKosten, "ZV-Gebühr")
    End Sub

    Private Sub GerichtskostenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GerichtskostenToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.unverzinslicheKosten, "Gerichtskosten")
    End Sub

    Private Sub EMAGebührToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EMAGebührToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.unverzinslicheKosten, "EMA-Gebühr")
    End Sub

    Private Sub SonstigeunverzinslicheKostenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SonstigeunverzinslicheKostenToolStripMenuItem.Click
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.unverzinslicheKosten, "sonstige Kosten")
    End Sub

    Private Sub FestgesetzteKostenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FestgesetzteKostenToolStripMenuItem.Click
        ' Fixed costs are a posting type of their own and get no text here, unlike the
        ' non-interest cost items above.
        UcViewJournal1.NewBuchung(PostingEnums.PostingTypeEnum.festgesetzteKosten, "")
    End Sub

#End Region

#Region "Focused posting"

    Private Sub MenuBuchungBearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungBearbeitenToolStripMenuItem.Click
        ' Editing goes through the application object, while duplicating and deleting call the
        ' journal view directly.
        _application.EditActiveBuchung()
    End Sub

    Private Sub MenuBuchungDuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungDuplizierenToolStripMenuItem.Click
        UcViewJournal1.DuplicateBuchung()
    End Sub

    Private Sub MenuBuchungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungLöschenToolStripMenuItem.Click
        UcViewJournal1.DeleteBuchung()
    End Sub

    ''' <summary>
    ''' Re-inserts the "interest until today" posting when the journal lacks it.
    ''' </summary>
    Private Sub TemporäreBuchungWiederEinfügenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TemporäreBuchungWiederEinfügenToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        ' The journal is recalculated afterwards so the re-inserted posting shows up with its
        ' amounts.
        _session.ActiveDocument.CreateTemporaryPostingIfNeeded()
        Neuberechnen()
    End Sub

    Private Sub AlleBuchungenLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleBuchungenLöschenToolStripMenuItem.Click
        Dim doc As Document = _session.ActiveDocument
        ' An empty journal exits before the question, so the user is never asked to delete zero
        ' postings.
        If doc Is Nothing OrElse doc.Journal.Count = 0 Then Exit Sub
        ' Only an explicit Yes goes on; No or closing the box leaves the journal unchanged.
        If MsgBox("Sind Sie sicher, dass Sie alle " & doc.Journal.Count & " Buchungen des Journals löschen wollen?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.Yes Then Exit Sub
        ' The entries are copied with ToList, so the loop walks a fixed list while RemoveItem
        ' changes the journal.
        For Each p As JournalPosting In doc.Journal.GetAllListEntries.ToList
            doc.Journal.RemoveItem(p)
        Next
        ' The journal is recalculated once, after all removals, rather than once per posting.
        Neuberechnen()
    End Sub

#End Region

#Region "Automatic (regular) postings"

    ''' <summary>
    ''' The focused journal posting as a new automatic posting, monthly from its date on.
    ''' </summary>
    Private Sub MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.Click
        ' With no focused posting nothing happens, and the display mode stays as it was.
        Dim buchung As JournalPosting = UcViewJournal1.CurrentPosting
        If buchung Is Nothing Then Exit Sub
        ' The display switches to the regular postings first, so that view is visible when the
        ' editor opens in New mode.
        SetDisplayMode(DisplayMode.RegularPostings)
        _application.EditRegular(CType(buchung, RegularPosting), Interfaces.EditMode.New)
    End Sub

    Private Sub MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Click
        ' A document is needed because the empty regular posting is created for it.
        If _session.ActiveDocument Is Nothing Then Exit Sub
        SetDisplayMode(DisplayMode.RegularPostings)
        _application.EditRegular(PostingFactory.CreateEmptyRegularPosting(_session.ActiveDocument), Interfaces.EditMode.New)
    End Sub

    Private Sub _viewRegularPostings_AddNewRegularPosting(sender As Object, e As EventArgs) Handles _viewRegularPostings.AddNewRegularPosting
        ' The view's add request reuses the menu handler, so it goes through the same document
        ' check and display switch.
        MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem_Click(sender, e)
    End Sub

    Private Sub MenuBuchungenAutomatischeBearbeitenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.Click
        ' Editing, duplicating and deleting the regular postings all act on the application's
        ' active regular posting, so they do not check here whether one exists.
        _application.EditActiveRegular()
    End Sub

    Private Sub MenuBuchungenAutomatischeDuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.Click
        _application.DuplicateRegular()
    End Sub

    Private Sub MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.Click
        _application.DeleteRegular()
    End Sub

#End Region

#Region "Suggested postings"

    Private Function SuggestedPostingAt(index As Integer) As JournalPosting
        ' Indexes outside the grid give Nothing, including the -1 that a double-click on the
        ' column header reports; callers treat Nothing as "nothing to do".
        If index < 0 OrElse index >= DataGridViewSuggestedPostings.Rows.Count Then Return Nothing
        ' Each grid row is bound to a DataRowView whose "Posting" column holds the JournalPosting
        ' object itself, so the posting comes straight from the bound row.
        Return DirectCast(DirectCast(DataGridViewSuggestedPostings.Rows(index).DataBoundItem, DataRowView)("Posting"), JournalPosting)
    End Function

    Private Function CurrentSuggestedPosting() As JournalPosting
        ' With no current row there is no posting, and Nothing is returned rather than row 0.
        If DataGridViewSuggestedPostings.CurrentRow Is Nothing Then Return Nothing
        Return SuggestedPostingAt(DataGridViewSuggestedPostings.CurrentRow.Index)
    End Function

    ''' <summary>
    ''' The suggested postings ticked in column X.
    ''' </summary>
    Private Function MarkedSuggestedPostings() As List(Of JournalPosting)
        ' EndEdit commits a checkbox change still pending in the grid, so a tick the user has just
        ' set is counted.
        DataGridViewSuggestedPostings.EndEdit()
        ' The ticks are read from dtSuggestedPostings rather than from the grid rows, and the
        ' postings come back in table order.
        Return (From r As DataRow In dtSuggestedPostings.Rows Where CBool(r("Übernehmen")) Select DirectCast(r("Posting"), JournalPosting)).ToList
    End Function

    ''' <summary>
    ''' The postings move from the suggestions into the journal, which is then booked again.
    ''' </summary>
    Private Sub ShiftSuggestedPostings(postings As List(Of JournalPosting))
        ' With no document or an empty list the method returns before any shift, so no
        ' recalculation runs.
        If _session.ActiveDocument Is Nothing OrElse postings.Count = 0 Then Exit Sub
        For Each p As JournalPosting In postings
            ' Postings are shifted one at a time in list order; the journal is recalculated only
            ' once, after the last one.
            _session.ActiveDocument.ShiftSuggestedPosting(p)
        Next
        Neuberechnen()
    End Sub

    Private Sub DeleteSuggestedPostings(postings As List(Of JournalPosting))
        ' Deleting only removes postings from the suggestions; the journal is untouched, so there
        ' is no recalculation.
        If _session.ActiveDocument Is Nothing OrElse postings.Count = 0 Then Exit Sub
        For Each p As JournalPosting In postings
            _session.ActiveDocument.SuggestedPostings.RemoveItem(p)
        Next
        ' The grid is rebuilt from the document, and the menus are updated because fewer
        ' suggestions may be left.
        LoadSuggestedPostings(_session.ActiveDocument)
        setMenuItemsEnabled()
    End Sub

    Private Sub MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        ' Every suggested posting is shifted, ticked or not. A copy is passed, so the loop does
        ' not walk the document's own list while each shift acts on it.
        ShiftSuggestedPostings(_session.ActiveDocument.SuggestedPostings.GetAllListEntries.ToList)
    End Sub

    Private Sub btnImportSuggestions_Click(sender As Object, e As EventArgs) Handles btnImportSuggestions.Click, XÜbernehmenToolStripMenuItem.Click
        ' The button and the X übernehmen menu item share this handler and shift only the ticked
        ' rows.
        ShiftSuggestedPostings(MarkedSuggestedPostings)
    End Sub

    Private Sub AktuelleBuchungÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuelleBuchungÜbernehmenToolStripMenuItem.Click
        Dim p As JournalPosting = CurrentSuggestedPosting()
        ' The single posting is wrapped in a list so it takes the same path as the ticked ones.
        If p IsNot Nothing Then ShiftSuggestedPostings(New List(Of JournalPosting) From {p})
    End Sub

    Private Sub btnDeleteSuggestions_Click(sender As Object, e As EventArgs) Handles btnDeleteSuggestions.Click, LöschenToolStripMenuItem.Click
        ' Shares the delete path with the single-posting item below; only the ticked rows are
        ' removed.
        DeleteSuggestedPostings(MarkedSuggestedPostings)
    End Sub

    Private Sub AktuelleBuchungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuelleBuchungLöschenToolStripMenuItem.Click
        Dim p As JournalPosting = CurrentSuggestedPosting()
        If p IsNot Nothing Then DeleteSuggestedPostings(New List(Of JournalPosting) From {p})
    End Sub

    Private Sub XAlleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles XAlleToolStripMenuItem.Click, btnSelectAll.Click
        MarkSuggestedPostings(True)
    End Sub

    Private Sub KeineToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles KeineToolStripMenuItem.Click, btnSelectNone.Click
        MarkSuggestedPostings(False)
    End Sub

    Private Sub MarkSuggestedPostings(value As Boolean)
        ' A pending cell edit is committed first so that it cannot overwrite the value set in the
        ' loop afterwards.
        DataGridViewSuggestedPostings.EndEdit()
        For Each r As DataRow In dtSuggestedPostings.Rows
            ' The value is written into the bound DataTable, and the grid shows it from there.
            r("Übernehmen") = value
        Next
    End Sub

    ''' <summary>
    ''' A suggested posting is edited in place of the views before it is taken over.
    ''' </summary>
    Private Sub DataGridViewSuggestedPostings_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridViewSuggestedPostings.CellDoubleClick
        ' A double-click on the header row gives -1, so SuggestedPostingAt returns Nothing and the
        ' method exits.
        Dim p As JournalPosting = SuggestedPostingAt(e.RowIndex)
        If p Is Nothing Then Exit Sub
        ' maxIndex is the last row index, which the editor gets as the bound for moving to the
        ' next or previous suggestion.
        Dim maxIndex As Integer = DataGridViewSuggestedPostings.Rows.Count - 1
        ' The editor is created once, on the first double-click, and then reused.
        If _MainEditSuggested Is Nothing Then
            _MainEditSuggested = New ucEditBuchung(p, _application, e.RowIndex, maxIndex, Interfaces.EditMode.Edit) With {.Dock = DockStyle.Fill}
            SplitContainerMain.Panel1.Controls.Add(_MainEditSuggested)
        ElseIf _MainEditSuggested.Visible Then
            ' While the editor is visible a further double-click is ignored, so an edit in
            ' progress is not replaced.
            Exit Sub
        End If
        ' Every other control in Panel1 is hidden and only the editor is shown; EditFinished
        ' brings the views back through SetDisplayMode.
        For Each c As Control In SplitContainerMain.Panel1.Controls
            c.Visible = c Is _MainEditSuggested
        Next
        ' The mode is set on every opening, not only at construction, because the same editor
        ' instance is reused.
        _MainEditSuggested.EditMode = Interfaces.EditMode.Edit
        _MainEditSuggested.BringToFront()
        ' Initialize runs even right after construction, so the posting and the index range are
        ' always set by the same call.
        _MainEditSuggested.Initialize(p, e.RowIndex, maxIndex)
    End Sub

    ''' <summary>
    ''' The edited suggestion is changed in place; the list shows it as saved.
    ''' </summary>
    Private Sub _MainEditSuggested_SavedBuchung(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _MainEditSuggested.SavedBuchung
        ' The grid is rebuilt from the document rather than updated one row at a time.
        LoadSuggestedPostings(_session.ActiveDocument)
    End Sub

    Private Sub _MainEditSuggested_RequestNextBuchung(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _MainEditSuggested.RequestNextBuchung
        ' The editor chooses e.Index; an index outside the grid gives Nothing, so Success is False
        ' and the editor keeps its current posting.
        e.NewBuchung = SuggestedPostingAt(e.Index)
        e.Success = e.NewBuchung IsNot Nothing
        ' The grid's current cell follows the editor to the new row; this needs the grid to have a
        ' column named "Datum".
        If e.Success Then DataGridViewSuggestedPostings.CurrentCell = DataGridViewSuggestedPostings.Rows(e.Index).Cells("Datum")
    End Sub

    ''' <summary>
    ''' The view that was shown comes back.
    ''' </summary>
    Private Sub _MainEditSuggested_EditFinished(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _MainEditSuggested.EditFinished
        ' The editor is hidden first; then SetDisplayMode with the stored mode makes the view for
        ' that mode visible again.
        _MainEditSuggested.Visible = False
        SetDisplayMode(_DisplayMode)
    End Sub

#End Region

#Region "Editing in the views"

    ''' <summary>
    ''' While a posting is edited, the Buchungen menu stays off; it returns with the view's state
    ''' when editing ends.
    ''' </summary>
    Private Sub PostingEditModeChanged(EditMode As Interfaces.EditMode) Handles _viewJournal.EditModeChanged, _viewRegularPostings.EditModeChanged
        ' When editing ends, the menu state is worked out again from the document and view rather
        ' than simply switched back on.
        If EditMode = Interfaces.EditMode.None Then
            setMenuItemsEnabled()
        Else
            EnableMenuItem(MenuBuchungenToolStripMenuItem, False)
        End If
    End Sub

    Private Sub _MainEditSuggested_EditModeChanged(EditMode As Interfaces.EditMode, ByRef currentBuchung As JournalPosting) Handles _MainEditSuggested.EditModeChanged
        ' The editor of a suggested posting is treated like the views; the posting passed ByRef is
        ' not used here.
        PostingEditModeChanged(EditMode)
    End Sub

    Private Sub _viewJournal_EditStarted(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _viewJournal.EditStarted
        ' Editing in the journal view switches the menu off as soon as editing starts.
        EnableMenuItem(MenuBuchungenToolStripMenuItem, False)
    End Sub

    Private Sub _viewRegularPostings_EditStarted(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _viewRegularPostings.EditStarted
        ' Editing in the regular postings view does the same, so no menu action can change the
        ' document mid-edit.
        EnableMenuItem(MenuBuchungenToolStripMenuItem, False)
    End Sub

    ''' <summary>
    ''' A posting dated in the future may have become an automatic posting, and the sums changed:
    ''' the info area and the menus follow the document.
    ''' </summary>
    Private Sub _viewJournal_EditFinished(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _viewJournal.EditFinished
        ' The suggestions are reloaded after a journal edit, so the list reflects the changed
        ' document.
        LoadSuggestedPostings(_session.ActiveDocument)
        setMenuItemsEnabled()
    End Sub

    Private Sub _viewRegularPostings_EditFinished(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _viewRegularPostings.EditFinished
        ' After a regular posting the suggestions are not reloaded; only the menus are updated.
        setMenuItemsEnabled()
    End Sub

    ''' <summary>
    ''' The regular postings take part in the booking of the journal, so the journal is shown as
    ''' booked again.
    ''' </summary>
    Private Sub _viewRegularPostings_SavedBuchung(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _viewRegularPostings.SavedBuchung
        ' Only the journal view is reloaded here; this handler does not call Recalculate itself.
        UcViewJournal1.LoadDocument(_session.ActiveDocument)
    End Sub

#End Region

#Region "Import"

    ''' <summary>
    ''' Postings are imported into the open statement.
    ''' </summary>
    Private Sub BuchungenImportierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuchungenImportierenToolStripMenuItem.Click
        ' As with the Buchungen menu, whether the item is enabled is worked out again on each
        ' click, from whether a document is open.
        EnableMenuItem(BuchungenImportierenToolStripMenuItem, _session.ActiveDocument IsNot Nothing, True)
    End Sub

    Private Function AskCsvFile() As String
        With OpenFileDialog1
            .Filter = "CSV-Dateien (*.csv)|*.csv|Alle Dateien (*.*)|*.*"
            ' The file name is cleared so an earlier selection is not offered again.
            .FileName = ""
            ' The default folder is used only when DocPath is Nothing; an empty path is passed
            ' through unchanged.
            .InitialDirectory = If(_session.DocPath, My.Application.DefaultFolder)
            ' Cancelling returns "", which every caller treats as "no file chosen".
            If .ShowDialog(Me) <> DialogResult.OK Then Return ""
            Return .FileName
        End With
    End Function

    ''' <summary>
    ''' Comma-separated file: invoice number, debtor, due date, amount, interest rate, interest kind.
    ''' </summary>
    Private Sub CSVToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVToolStripMenuItem.Click
        Dim file As String = AskCsvFile()
        ' The standard import and the special one below differ only in the ImportStyleEnum value
        ' passed to ImportCSV.
        If file <> "" Then _session.ImportCSV(file, _session.ActiveDocument, EVVONEX.DocServer.import.ImportStyleEnum.Standard)
    End Sub

    ''' <summary>
    ''' The same columns, separated by semicolons.
    ''' </summary>
    Private Sub CSVFormatspeziellerImportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVFormatspeziellerImportToolStripMenuItem.Click
        Dim file As String = AskCsvFile()
        If file <> "" Then _session.ImportCSV(file, _session.ActiveDocument, EVVONEX.DocServer.import.ImportStyleEnum.Kirmes)
    End Sub

    ''' <summary>
    ''' The file is read as the import definition (schema.ini) beside it describes it, through the
    ''' Jet text driver; the columns are recognised from their values and each row becomes a
    ''' posting.
    ''' </summary>
    Private Sub CSVDateiToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CSVDateiToolStripMenuItem.Click
        Dim doc As Document = _session.ActiveDocument
        Dim file As String = AskCsvFile()
        ' Both an open document and a chosen file are needed; otherwise nothing is read.
        If doc Is Nothing OrElse file = "" Then Exit Sub
        Dim dt As DataTable
        Try
            ' The path is passed as folder and file name separately.
            dt = csvImport.importAnyCSV(IO.Path.GetDirectoryName(file), IO.Path.GetFileName(file))
        Catch ex As Exception
            ' Any failure to read the file shows the error and ends the import before a single
            ' posting is added.
            Messaging.ShowError("Die Datei " & file & " konnte mit der gespeicherten Importdefinition (schema.ini) nicht gelesen werden!", "", ex, "")
            Exit Sub
        End Try
        ' The column assignment is found once from the whole table and then used for every row.
        Dim config As importConfiguration = importConfiguration.TryAutoDiscoverColumns(dt)
        For Each dr As DataRow In dt.Rows
            Dim rec As New importRecordStandard(dr, doc, config)
            ' Only rows due after 1 January 1900 and no later than today become postings: a row
            ' due today is added, one due tomorrow is skipped, and so is a row whose date stayed
            ' at 1 January 1900 or earlier. Day and month are both 01, so the literal reads the
            ' same in either order.
            If rec.Faelligkeit > CDate("01.01.1900") AndAlso rec.Faelligkeit <= Today Then
                PostingFactory.CreateAndAddJournalPosting(doc, rec.Faelligkeit, rec.Buchungstyp, rec.Amount, rec.InterestRateValue, rec.InterestType, rec.Text)
            End If
        Next
        ' The journal is recalculated once, after all rows have been added.
        Neuberechnen(True)
    End Sub

    ''' <summary>
    ''' The import definitions with their booking text and filters (whitelist, blacklist,
    ''' amounts); the first saved definition is shown, or a new one.
    ''' </summary>
    Private Sub BuchungstexteUndImportfilterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuchungstexteUndImportfilterToolStripMenuItem.Click
        ' The definitions are loaded before the dialog so that FirstOrDefault sees the saved ones.
        ImportPaymentController.LoadDefinitions()
        Using dlg As New dxZahlungsImport
            ' With no saved definition, a new empty ImportPaymentDefinition is shown instead.
            dlg.initialize(If(ImportPaymentController.Definitions.FirstOrDefault, New ImportPaymentDefinition))
            dlg.ShowDialog(Me)
        End Using
    End Sub

#End Region

    ''' <summary>
    ''' Lawyer and court fees from the fee tables; OK books them into the journal.
    ''' </summary>
    Private Sub ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        Using frm As New frmGebuehrenErfassen
            ' Only OK recalculates and reloads the journal; cancelling leaves the document and the
            ' view as they were.
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _session.ActiveDocument.Recalculate()
                UcViewJournal1.LoadDocument(_session.ActiveDocument)
            End If
        End Using
    End Sub

#Region "Automated changes"

    ''' <summary>
    ''' Books the journal again (references resolved, sorted) and lists each posting whose line
    ''' changed, came or went, and whether the order changed.
    ''' </summary>
    Private Sub AutomatisierteÄnderungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AutomatisierteÄnderungenToolStripMenuItem.Click, AutomatisierteÄnderungenImJournalToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        ' The lines are taken before and after the same recalculation, so every difference comes
        ' from the recalculation alone.
        Dim vorher As Dictionary(Of String, String) = JournalLines(_session.ActiveDocument)
        Neuberechnen(True)
        Dim nachher As Dictionary(Of String, String) = JournalLines(_session.ActiveDocument)
        Dim changes As New List(Of String)
        ' Ids that only exist after the recalculation count as new; ids whose line text differs
        ' count as changed, and both lines are shown.
        For Each kv In nachher
            If Not vorher.ContainsKey(kv.Key) Then
                changes.Add("neu: " & kv.Value)
            ElseIf vorher(kv.Key) <> kv.Value Then
                changes.Add("vorher: " & vorher(kv.Key) & vbCrLf & "jetzt: " & kv.Value)
            End If
        Next
        ' Ids present only before the recalculation are reported as removed.
        For Each kv In vorher
            If Not nachher.ContainsKey(kv.Key) Then changes.Add("entfernt: " & kv.Value)
        Next
        ' Order is compared only over the ids found in both snapshots, so new or removed postings
        ' alone never count as a reordering. This relies on each dictionary listing its keys in
        ' the order JournalLines added them. Example: before A, B, C and after A, C, B, D gives A,
        ' B, C against A, C, B, so the reordering message is added.
        If Not vorher.Keys.Where(AddressOf nachher.ContainsKey).SequenceEqual(nachher.Keys.Where(AddressOf vorher.ContainsKey)) Then
            changes.Add("Die Reihenfolge der Buchungen wurde geändert.")
        End If
        ' With no changes a single message says so; otherwise each change is listed, separated by
        ' line breaks.
        MsgBox(If(changes.Count = 0, "Die Neuberechnung hat im Journal nichts geändert.",
                  "Die Neuberechnung hat im Journal geändert:" & vbCrLf & vbCrLf & String.Join(vbCrLf, changes)),
               MsgBoxStyle.Information, "Automatisierte Änderungen im Journal")
    End Sub

    ''' <summary>
    ''' Each posting's line as the journal shows it, by posting id, in journal order.
    ''' </summary>
    Private Shared Function JournalLines(doc As Document) As Dictionary(Of String, String)
        ' The key is the posting id, so the same posting is matched before and after even if its
        ' date or position changed.
        Dim lines As New Dictionary(Of String, String)
        For Each p As JournalPosting In doc.Journal.GetAllListEntries
            ' A change to the date, type, text, amount, reference group or remaining debt changes
            ' the line and so counts as a change. Since the indexer assigns rather than adds, a
            ' repeated id keeps only its last line.
            lines(p.ID) = Format(p.Date, "dd.MM.yyyy") & " " & PostingEnums.PostingTypeDisplay(p.PostingType) & " """ & p.Text & """ " &
                Display.FormatDec(p.Amount, False, False) & ", Verrechnung: " & If(p.IsReferring, p.ReferenceGroupDisplay, "-") &
                ", Restschuld: " & Display.FormatDec(p.RestList.Sum, False, False)
        Next
        ' Entries are added in the order GetAllListEntries gives them, and the order comparison
        ' above depends on that order.
        Return lines
    End Function

#End Region

End Class
