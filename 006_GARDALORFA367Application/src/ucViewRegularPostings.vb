' Lists a document's regular (recurring) postings in a grid and lays an edit control over the grid
' for editing them. LoadDocument builds a DataTable from the document's RegularPostings with one
' row per posting, filled by FilldataRow. It wraps the table in a DataView and binds that view to
' the grid, whose columns AddColumns creates; the hidden ID column leads from a grid row back to
' its posting. EditBuchung creates the ucEditRegularPosting once, slides it over the grid and
' disables the grid and summary panel until _EdtBuch_EditFinished hides it again. After a save the
' posting is added or refilled, the document recalculated and the whole grid rebuilt; application
' events and the journal's PostingDeleted also rebuild it. Initialize must run first, since the
' handlers read _application and _Session.
Imports GARDALOR.FA367.DocServer

Public Class ucViewRegularPostings
    Implements Interfaces.IucViewWithGrid
    ''' <summary>
    ''' These events pass the editor's activity outward: EditStarted comes from EditBuchung before
    ''' the editor is shown, while EditFinished, SavedBuchung and EditModeChanged are re-raised from
    ''' the editor's own events.
    ''' </summary>
    Public Event EditStarted(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg)
    Public Event EditFinished(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg)
    Public Event SavedBuchung(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg)
    Public Event EditModeChanged(EditMode As Interfaces.EditMode)
    ''' <summary>
    ''' Only btnNew raises this; the control leaves creating the new posting to whoever handles the
    ''' event.
    ''' </summary>
    Public Event AddNewRegularPosting(sender As Object, e As EventArgs)


    ''' <summary>
    ''' Nothing until the first EditBuchung call creates the editor; after that the same instance is
    ''' reused.
    ''' </summary>
    Public ReadOnly Property EditBuch As ucEditRegularPosting
        Get
            Return _EdtBuch
        End Get
    End Property

    ''' <summary>
    ''' _application is a WithEvents field, so storing it here hooks every _Application_ handler
    ''' below to this application.
    ''' </summary>
    Friend Sub Initialize(Application As FaApplication)
        _application = Application
        _Session = Application.Session
        Me.DataGridView367.Width = Me.Width
        ' The grid fills the control below its own top, e.g. control height 400 and grid top 40
        ' give a grid height of 360.
        DataGridView367.Height = Me.Height - DataGridView367.Top
    End Sub

    ''' <summary>
    ''' Clears and rebuilds the grid's columns. Each bound column's DataPropertyName equals a column
    ''' name of the table from LoadDocument, which the binding needs because AutoGenerateColumns is
    ''' off. The add order fixes the display order: Aktiv, Datum, Alle, Turnus, BT, Bezeichnung,
    ''' Verzinsung, Verrechnung, Betrag, Zinssatz, ID, Posting. Datum is therefore cell index 1,
    ''' which the row-moving code uses.
    ''' </summary>
    Private Sub AddColumns(ByVal dGridView As DataGridView, Optional ByVal Shortened As Boolean = False)

        ' This view of the posting types becomes the DataSource of the BT combo column below.
        Me.dvBuchungsTypen = New DataView(GARDALOR.FA367.DocServer.PostingEnums.PostingTypes(False))
        Me.cmBuchungsTypen = CType(Me.BindingContext(Me.dvBuchungsTypen), CurrencyManager)

        Me.dvTimeUnits = New DataView(GARDALOR.EVVONEX.DocServer.TimeUnits.DataTable)
        Me.cmTimeUnits = CType(Me.BindingContext(Me.dvTimeUnits), CurrencyManager)

        Dim buchungsTyp As DataGridViewComboBoxColumn
        Dim aktivSpalte As DataGridViewCheckBoxColumn
        Dim verrechnungsSpalte As DataGridViewButtonColumn

        With dGridView
            .Columns.Clear()

            aktivSpalte = New DataGridViewCheckBoxColumn
            aktivSpalte.Name = "Aktiv"
            aktivSpalte.Width = 20
            ' Binds to the Boolean Aktiv column of the table; _CellContentClick toggles it and the
            ' posting's Repitition.Active together.
            aktivSpalte.DataPropertyName = aktivSpalte.Name
            With aktivSpalte
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                .HeaderText = "X"
                .ValueType = GetType(Boolean)
                .HeaderCell.ToolTipText = "zeigt an, ob die Automatik der Buchung aktiv ist"
                .HeaderCell.Style.WrapMode = DataGridViewTriState.True
                .ToolTipText = .HeaderCell.ToolTipText
            End With
            .Columns.Add(aktivSpalte)

            ' The header given here is replaced a few lines below.
            .Columns.Add("Datum", "nächst. Ausf.")
            With .Columns("Datum")
                .Width = 64
                .DataPropertyName = .Name
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft

                .HeaderText = "nächste Ausf."
                .ValueType = GetType(Date)
                .HeaderCell.ToolTipText = "Buchungsdatum / Datum der Fälligkeit der Forderung bzw. der Kosten"
                .HeaderCell.Style.WrapMode = DataGridViewTriState.True
                .ToolTipText = .HeaderCell.ToolTipText
            End With

            ' Holds the cycle count as text (e.g. "2"), which the Turnus column completes with its
            ' unit.
            .Columns.Add("Alle", "alle")
            With .Columns("Alle")
                .Width = 25
                .ValueType = GetType(String)
                .Name = "Alle"
                .DataPropertyName = .Name
                .HeaderText = "alle"
                .HeaderCell.ToolTipText = "Alle X ... (Tage / Wochen / Monate / Jahre)"
                .ToolTipText = .HeaderCell.ToolTipText
            End With

            .Columns.Add("Turnus", "Turnus")
            With .Columns("Turnus")
                .Width = 130
                .Name = "Turnus"

                .DataPropertyName = .Name
                .ValueType = GetType(String)
                .DataPropertyName = .Name

                .HeaderText = "Turnus"
                .HeaderCell.ToolTipText = "Turnus (Alle x Tage / Wochen / Monate / Jahre)"
                .ToolTipText = .HeaderCell.ToolTipText
            End With

            ' If building the combo column fails, the error is reported and the grid is built
            ' without a BT column.
            Try
                buchungsTyp = New DataGridViewComboBoxColumn()
                buchungsTyp.Width = 130
                buchungsTyp.Name = "BT"
                buchungsTyp.DataPropertyName = buchungsTyp.Name
                buchungsTyp.ValueType = GetType(String)
                ' Value and display member are the same (third) column, so the cell stores the
                ' display text. FilldataRow writes PostingTypeDisplay into BT, and that text must
                ' match an entry of this column, or the grid raises DataError for the cell.
                buchungsTyp.ValueMember = DocServer.PostingEnums.PostingTypes(False).Columns(2).ColumnName
                buchungsTyp.DisplayMember = GARDALOR.FA367.DocServer.PostingEnums.PostingTypes(False).Columns(2).ColumnName
                buchungsTyp.DataSource = Me.dvBuchungsTypen
                buchungsTyp.HeaderText = "Buchungs-Typ"
                With buchungsTyp
                    .HeaderCell.ToolTipText = "PostingType (Forderungsänderung, Zahlung, festgesetzte Kosten, ...)"
                    .ToolTipText = .HeaderCell.ToolTipText
                End With
                .Columns.Add(buchungsTyp)
            Catch ex As Exception
                reporting.ErrorMessage("", ex)
            End Try

            .Columns.Add("Bezeichnung", "Bezeichnung")
            With .Columns("Bezeichnung")
                .Name = "Bezeichnung"
                .DataPropertyName = .Name
                .ValueType = GetType(String)
                .HeaderText = "Bezeichnung / Buchungstext"
                .HeaderCell.ToolTipText = "Bezeichnung/Buchungstext (z.B. 'Hauptforderung', 'Mietforderung August 2010', ...)"
                .ToolTipText = .HeaderCell.ToolTipText
                .Width = 110
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With

            '============= Verzinsung
            .Columns.Add("Verzinsung", "Verzinsung")

            '============= Verrechnung
            Try
                ' Button column: the button shows the row's ReferenceGroupDisplay text; a click on
                ' it reaches _CellContentClick, which only acts on the Aktiv column.
                verrechnungsSpalte = New DataGridViewButtonColumn
                With verrechnungsSpalte
                    .FlatStyle = FlatStyle.Popup
                    .Width = 130
                    .Name = "Verrechnung"
                    .ValueType = GetType(String)
                    .DataPropertyName = .Name
                    .HeaderText = "Verrechnung"
                    With verrechnungsSpalte
                        .HeaderCell.ToolTipText = "Verrechnung"
                        .ToolTipText = .HeaderCell.ToolTipText
                        .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleCenter
                    End With
                End With
                .Columns.Add(verrechnungsSpalte)
            Catch ex As Exception
                reporting.ErrorMessage("", ex)
            End Try

            .Columns.Add("Betrag", "Betrag")
            With .Columns("Betrag")
                .DataPropertyName = .Name
                .HeaderText = "Betrag"
                .HeaderCell.ToolTipText = "der zu buchende Betrag. Außer bei Stornos geben Sie immer positive Beträge ein!"
                .ToolTipText = .HeaderCell.ToolTipText
                .Width = 90
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Freezing a column also freezes every column to its left, so Aktiv through Betrag
                ' stay in place during horizontal scrolling.
                .Frozen = True
            End With

            .Columns.Add("Zinssatz", "aktueller Zinssatz")
            ' Width below MinimumWidth means MinimumWidth in .NET but throws under Mono, so the
            ' hidden columns ask for it directly.
            With .Columns("Zinssatz")
                .Width = .MinimumWidth
                .Visible = False
            End With

            ' Hidden key column: ActiveBuchung, _CellContentClick and _EdtBuch_RequestNextBuchung
            ' read the posting's ID from here.
            .Columns.Add("ID", "ID")
            With .Columns("ID")
                .DataPropertyName = .Name
            End With
            ' Verzinsung was added by name earlier with no settings; it is configured here, after
            ' Zinssatz exists.
            With .Columns("Verzinsung")
                .DataPropertyName = .Name
                .HeaderText = "Verzinsung"
                .HeaderCell.ToolTipText = "Welcher Zinssatz und welche Art der Verzinsung (fest oder 'über Basiszins') liegt der aktuellen Buchung zugrunde?"
                .ToolTipText = .HeaderCell.ToolTipText
                .Width = 60
            End With
            With .Columns("Zinssatz")
                .DataPropertyName = .Name
                .HeaderText = "Aktueller Zinssatz"
                .HeaderCell.ToolTipText = "Der absolute aktuelle Zinssatz zu dieser Buchung ggf. unter Berücksichtigung des Basiszinssatzes zum Zeitpunkt der Wertstellung der Buchung"
                .ToolTipText = .HeaderCell.ToolTipText
                .Width = 60
                .DefaultCellStyle.BackColor = My.Settings.GridViewDefaultCellStyleBackColor
                .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleLeft
            End With
            .Columns("ID").Width = .Columns("ID").MinimumWidth
            .Columns("ID").Visible = False
            ' Holds the RegularPosting object itself, matching the table column typed
            ' RegularPosting; it is kept hidden.
            .Columns.Add("Posting", "Posting")
            .Columns("Posting").Width = .Columns("Posting").MinimumWidth
            .Columns("Posting").Visible = False
            .Columns("Posting").DataPropertyName = "Posting"
        End With
    End Sub

    ''' <summary>
    ''' Appends one filled row and accepts it, so its state is Unchanged. _EdtBuch_SavedBuchung
    ''' calls this and then LoadDocument, which replaces the table anyway.
    ''' </summary>
    Private Sub AddDataRow(ByVal buch As RegularPosting)

        Dim DR As DataRow
        With dtBuchungen
            DR = .NewRow
            FilldataRow(DR, buch)
            .Rows.Add(DR)
            .AcceptChanges()
            DataGridView367.Refresh()
        End With
    End Sub

    ''' <summary>
    ''' Copies one posting into a row. The row must come from a table with LoadDocument's columns,
    ''' since each indexer throws for an unknown name. ForderungZahlung and Kosten are not set and
    ''' stay DBNull.
    ''' </summary>
    Private Sub FilldataRow(ByVal DR As DataRow, ByVal buch As RegularPosting)
        With buch
            DR("ID") = .ID
            DR("Aktiv") = .Repitition.Active
            DR("Alle") = .Repitition.CycleUnits.ToString

            ' Turnus gets the display text of the whole repetition from TimeUnits, while Alle
            ' above holds only the count.
            DR("Turnus") = TimeUnits.RepititionCycleListDisplay(buch.Repitition)
            DR("Datum") = .Repitition.NextDate

            DR("BT") = PostingEnums.PostingTypeDisplay(buch.PostingType)
            DR("Bezeichnung") = .Text
            ' Betrag is stored as formatted text, matching the String column type in LoadDocument.
            DR("Betrag") = Display.FormatDec(.Amount, False, False, 0)

            ' Verrechnung stays an empty string for postings that do not refer to a group, so the
            ' button shows no text.
            If .IsReferring Then
                DR("Verrechnung") = .ReferenceGroupDisplay
            Else
                DR("Verrechnung") = ""
            End If

            ' Interest columns are filled for interested postings and for every Debit base type,
            ' even a non-interested one; all other postings get empty strings.
            If .IsInterested Or .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit Then
                DR("Verzinsung") = .InterestRateDisplay(True)   ' tatsächliche Verzinsung 
                ' The absolute rate uses the base rate valid at the posting's Date, so two
                ' postings with the same interest setting can show different rates.
                DR("Zinssatz") = .GetAbsoluteRateDisplay(InterestManager.GetBaseRateAt(.Date, .document), False)
            Else
                DR("Verzinsung") = ""
                DR("Zinssatz") = ""
            End If
            DR("Posting") = buch
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds everything on each call: a new table, a new view, new columns and a new binding. FA
    ''' may be Nothing, which gives an empty grid. The document is kept in _Document for
    ''' _Journal_PostingDeleted.
    ''' </summary>
    Friend Sub LoadDocument(ByVal FA As Document)
        _Document = FA
        Dim DR As DataRow
        ' dtBuchungen is WithEvents, so assigning a new table moves its event handlers to the new
        ' table.
        dtBuchungen = New DataTable
        With dtBuchungen
            .Columns.Clear()
            .Rows.Clear()
            ' These names must match both the DataPropertyNames in AddColumns and the keys
            ' FilldataRow writes.
            .Columns.Add("Aktiv", GetType(Boolean))
            .Columns.Add("Datum", GetType(Date))
            .Columns.Add("Alle", GetType(String))
            .Columns.Add("Turnus", GetType(String))
            .Columns.Add("BT", GetType(String))
            .Columns.Add("Bezeichnung", GetType(String))
            .Columns.Add("Verzinsung", GetType(String))
            .Columns.Add("Verrechnung", GetType(String))
            .Columns.Add("Betrag", GetType(String))
            .Columns.Add("Zinssatz", GetType(String))
            .Columns.Add("ForderungZahlung", GetType(String))
            .Columns.Add("Kosten", GetType(String))
            .Columns.Add("ID", GetType(String))
            .Columns.Add("Posting", GetType(RegularPosting))

            If FA IsNot Nothing Then
                ' Rows appear in the order GetAllListEntries returns them.
                For Each buch As RegularPosting In FA.RegularPostings.GetAllListEntries
                    DR = .NewRow
                    FilldataRow(DR, buch)
                    .Rows.Add(DR)
                Next
            End If

            ' Marks every loaded row Unchanged, so the table starts with no pending changes.
            .AcceptChanges()
        End With
        Me.dvbuchungen = New DataView(dtBuchungen)

        Dim buchungsTyp As New DataGridViewColumn
        With Me.dvbuchungen
            ' Rows cannot be added or removed through the grid; deletion goes through the document
            ' instead, via DeleteBuchung or the application event.
            .AllowDelete = False
            .AllowNew = False
            .AllowEdit = True
        End With

        With Me.DataGridView367
            ' With automatic columns off, only AddColumns' columns show, so ForderungZahlung and
            ' Kosten stay invisible.
            .AutoGenerateColumns = False
            With .DefaultCellStyle
                .BackColor = My.Settings.GridViewDefaultCellStyleBackColor
                .ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
            End With
            With .AlternatingRowsDefaultCellStyle
                .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
                .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
            End With

            ' The inner Try reports a failure in AddColumns and still binds the view, so the data
            ' can show with whatever columns were built.
            Try
                Try
                    Me.AddColumns(Me.DataGridView367, False)
                Catch ex As Exception
                    reporting.ErrorMessage("Fehler bein AddColumns())", ex)
                End Try
                buchungsTyp = .Columns(0)
                ' The DataSource is set after the columns exist, so the grid binds to the
                ' predefined columns by DataPropertyName.
                .DataSource = Me.dvbuchungen
            Catch ex As Exception
                ' The message includes the inner exception's message, where binding errors often
                ' carry the actual cause.
                Dim Msg As String = ex.Message
                If Not ex.InnerException Is Nothing Then
                    Msg &= vbCrLf & ex.InnerException.Message
                End If
                reporting.ErrorMessage(Msg, ex)
            End Try

        End With

        Try

        Catch ex As Exception

        End Try
        Me.displaySums(FA)
        ' Mono raises no RowsAdded when the grid is bound, so the button follows the rows here.
        checkEnabled()

        '* tritt ein, wenn kurz vor Ladung des Dokuments versucht wurde ein neues Dokument anzulegen,
        '* dabei aber beim Einlesen der Daten des letzten Dokuments ein Fehler passierte die nun behoben
        '* wurde. Dieses Datum wurde beim Fehlerereignis gelöscht, beim zweiten Versuch aber - obwohl es in
        '* der XML Datei nicht enthalten ist, aus dem Speicher mit alten Daten nachgeladen.
        If FA Is Nothing Then
            _Journal = Nothing
        Else
            ' Assigning the WithEvents field moves the PostingDeleted handler to this document's
            ' journal; with Nothing, no journal triggers reloads.
            _Journal = FA.RegularPostings
        End If

    End Sub

    ''' <summary>
    ''' Created lazily in EditBuchung and reused for every later edit; its events are handled below.
    ''' </summary>
    Private WithEvents _EdtBuch As ucEditRegularPosting
    Private WithEvents _Journal As Journal(Of RegularPosting)


    ''' <summary>
    ''' The single loop pass sets x to the grid height and moves the editor just below the grid,
    ''' e.g. grid at Y 40 with height 360 puts the editor at Y 400. The editor is then hidden and
    ''' disabled, and the grid and summary panel are enabled again.
    ''' </summary>
    Private Sub _EdtBuch_EditFinished(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _EdtBuch.EditFinished
        Dim x As Double
        With _EdtBuch
            For i = 1 To 1
                x = CInt((i * DataGridView367.Size.Height) / 1)
                .Location = New Point(DataGridView367.Location.X, DataGridView367.Location.Y + CInt(x))
                .Refresh()
                DataGridView367.Refresh()
            Next
        End With
        DataGridView367.BringToFront()
        _EdtBuch.SendToBack()
        _EdtBuch.Visible = False
        _EdtBuch.Enabled = False
        DataGridView367.Enabled = True
        PanelZusammenFassung.Enabled = True
        RaiseEvent EditFinished(Me, e)
    End Sub

    Private Sub _EdtBuch_EditModeChanged(EditMode As Interfaces.EditMode) Handles _EdtBuch.EditModeChanged
        RaiseEvent EditModeChanged(EditMode)
    End Sub

    ''' <summary>
    ''' Moves the grid selection one row down and hands that row's posting back to the editor. For
    ''' example, with 5 rows and current index 1, row 2 is selected and returned; at index 4 Success
    ''' is False.
    ''' </summary>
    Private Sub _EdtBuch_RequestNextBuchung(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _EdtBuch.RequestNextBuchung
        Dim currentRowIndex As Integer = 0
        ' In New mode the search starts at row 0. With three rows, current index 2 is the last
        ' one, so Success is False.
        ' The save before reloads the grid, so the edited posting's row is looked up by its ID.
        If _EdtBuch.EditMode = Interfaces.EditMode.Edit Then
            For Each r As DataGridViewRow In DataGridView367.Rows
                ' If several rows carried the same ID, the last match would win.
                If CStr(CType(r.DataBoundItem, DataRowView)("ID")) = e.Buchung.ID Then currentRowIndex = r.Index
            Next
        End If
        Select Case currentRowIndex
            Case Is < DataGridView367.Rows.Count - 1
                ' The selection must change before ActiveBuchung, which reads the first selected
                ' row rather than the current cell.
                DataGridView367.CurrentCell = DataGridView367.Rows(currentRowIndex + 1).Cells(1)
                DataGridView367.Rows(currentRowIndex + 1).Selected = True
                e.NewBuchung = ActiveBuchung()
                e.Success = True
            Case Else
                e.Success = False
        End Select
    End Sub

    ''' <summary>
    ''' New postings are added to the active document and appended as a row; edited ones refill the
    ''' selected row. Either way, the document is then recalculated and the grid rebuilt.
    ''' </summary>
    Private Sub _EdtBuch_SavedBuchung(sender As Object, e As ucEditRegularPosting.EditBuchungEventArg) Handles _EdtBuch.SavedBuchung
        Select Case e.editMode
            Case Interfaces.EditMode.New
                _application.Session.ActiveDocument.RegularPostings.Add(e.Buchung, 0)
                AddDataRow(e.Buchung)
            Case Interfaces.EditMode.Edit
                Dim Row As DataRow = ActiveDataRow()
                FilldataRow(Row, e.Buchung)
        End Select
        ' Recalculate runs before LoadDocument, so the rebuilt rows read the document in its
        ' recalculated state.
        _Session.ActiveDocument.Recalculate()
        LoadDocument(_Session.ActiveDocument)
        Me.displaySums(_Session.ActiveDocument)
        ' Passes the original sender (the editor) on, not this control.
        RaiseEvent SavedBuchung(sender, e)
    End Sub

    Private Sub CMenuEditPosting_Click(sender As Object, e As EventArgs) Handles CMenuStripJournalEditPosting.Click
        EditBuchung()
    End Sub

    ''' <summary>
    ''' The clone opens in New mode; nothing reaches the document until the editor's SavedBuchung.
    ''' </summary>
    Private Sub BuchungDuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuchungDuplizierenToolStripMenuItem.Click
        DuplicateBuchung()
    End Sub

    ''' <summary>
    ''' DeleteBuchung asks for confirmation before removing anything.
    ''' </summary>
    Private Sub BuchungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BuchungLöschenToolStripMenuItem.Click
        DeleteBuchung()
    End Sub

    ''' <summary>
    ''' Every item is re-enabled on each opening, then Edit and Duplicate are switched off when no row is selected.
    ''' All items must be ToolStripMenuItem; any other item type would make the loop throw.
    ''' </summary>
    Private Sub CMenuStripJournal_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMenuStripJournal.Opening
        '* ist erforderlich, weil das aktivieren/deaktivieren einzelner Men's bei Opening der CMS 
        '* nicht funktioniert
        For Each Item As ToolStripMenuItem In Me.CMenuStripJournal.Items
            Item.Enabled = True
        Next
        ' ActiveBuchung is also Nothing when the ID lookup fails. Delete stays enabled, because
        ' DeleteBuchung itself exits when there is no current row.
        If Me.ActiveBuchung Is Nothing Then
            Me.CMenuStripJournalEditPosting.Enabled = False
            Me.BuchungDuplizierenToolStripMenuItem.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Edits the posting of the selected row through ActiveBuchung; the clicked cell's row index is
    ''' not read.
    ''' </summary>
    Private Sub DataGridView367_CellDoubleClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView367.CellDoubleClick
        EditBuchung()
    End Sub

    Private Sub dtBuchungen_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles dtBuchungen.RowChanged
    End Sub

    ''' <summary>
    ''' The context menu, the edit path and the save path all read the grid's selection through this
    ''' one call.
    ''' </summary>
    Private Function ActiveDataRow() As DataRow
        Return Tools.GetFirstSelectedDataRow(DataGridView367)
    End Function

    ''' <summary>
    ''' looks, if any row is selected and returns the data of the first one.
    ''' If no rows are selected, Nothing is returned
    ''' </summary>
    ''' <returns>The data of the selected row or Nothing</returns>
    ''' <remarks>if there is more than 1 row selected, no exception is thrown, but only the first one is looked at</remarks>
    Private Function ActiveBuchung() As RegularPosting
        Dim data As DataRow = Me.ActiveDataRow
        If data IsNot Nothing Then
            ' The posting is looked up again in the session's active document by its ID, rather
            ' than taken from the Posting column.
            Dim key As String = data.Item("ID").ToString
            Try
                Return _application.Session.ActiveDocument.GetRegularPostingByID(key)
            Catch ex As Exception
                reporting.ErrorMessage("Interner Fehler: Der angegebene Schlüssel wurde nicht gefunden! (" & key & ")", ex)
                Return Nothing
            End Try
        Else
            Return Nothing
        End If
    End Function

    Private Sub DataGridView367_DataError(sender As Object, e As DataGridViewDataErrorEventArgs)
        Static skip As Boolean = True
        If skip AndAlso MsgBox(e.RowIndex & ": " & DataGridView367.Rows(e.RowIndex).Cells(1).ToString, MsgBoxStyle.OkCancel) = MsgBoxResult.Cancel Then
            skip = False
            Exit Sub
        End If
    End Sub

    Private Sub displaySums(ByVal Fa As Document)
    End Sub

    ''' <summary>
    ''' Shared entry for the context menu, double-click and the Return/Space/F2 keys.
    ''' </summary>
    Private Sub EditBuchung()
        EditBuchung(ActiveBuchung, Interfaces.EditMode.Edit)
    End Sub

    ''' <summary>
    ''' Needs a selected row; the context menu's Opening handler disables this item when there is
    ''' none.
    ''' </summary>
    Private Sub DuplicateBuchung()
        Dim NuBuchung As RegularPosting = Me.ActiveBuchung.CloneWithNewId
        EditBuchung(NuBuchung, Interfaces.EditMode.New)
    End Sub

    Private Sub NewBuchung()
        Dim NuBuchung As RegularPosting = PostingFactory.CreateEmptyRegularPosting(_Session.ActiveDocument)
        EditBuchung(NuBuchung, Interfaces.EditMode.New)
    End Sub

    ''' <summary>
    ''' Removes the posting from the document but never touches the table itself; the rows change
    ''' only when LoadDocument runs, e.g. through _Journal_PostingDeleted.
    ''' </summary>
    Private Sub DeleteBuchung()

        ' zuerst die bisherige Zeile merken...
        If Me.DataGridView367.CurrentRow Is Nothing Then Exit Sub
        Dim rowIndex As Integer = Me.DataGridView367.CurrentRow.Index

        ' aus dem Dokument entfernen
        Dim buchung As RegularPosting = ActiveBuchung()

        If MsgBox("Sind Sie sicher, dass Sie die Buchung vom " & Format(buchung.Date, DocServer.Configuration.FormatDatum) & ": " & vbCrLf & PostingEnums.PostingTypeDisplay(buchung.PostingType) & " (" & Format(buchung.Amount, DocServer.Configuration.FormatBetrag) & ")" & vbCrLf & "löschen wollen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _Session.ActiveDocument.RegularPostings.RemoveItem(buchung)
        End If

        ' Reselects a row at the old position. If 5 rows become 4 after deleting index 4, the old
        ' index is past the end and row 3 (the new last row) gets the Datum cell; if the user
        ' answered No, the same row is selected again.
        Dim max As Integer = Me.DataGridView367.Rows.Count
        If max = 0 Then Exit Sub ' alle gelöscht
        If rowIndex <= max - 1 Then
            ' vorherige Zeile ist noch da...
            DataGridView367.CurrentCell = DataGridView367.Rows(rowIndex).Cells(1)
        Else
            DataGridView367.CurrentCell = DataGridView367.Rows(max - 1).Cells(1)
        End If


    End Sub

    ''' <summary>
    ''' Shows the editor for one posting. The editor is created and added to the grid's parent only
    ''' once; while it is visible, further requests are ignored, so only one edit runs at a time.
    ''' </summary>
    Private Sub EditBuchung(ByVal buchung As RegularPosting, ByVal EditMode As Interfaces.EditMode)
        My.Application.DoEvents()
        Dim NuBuchung As Boolean = False

        If _EdtBuch Is Nothing Then
            Dim x As Integer = 0
            ' The constructor receives the current row index (0 in New mode) and the last row
            ' index.
            If EditMode = Interfaces.EditMode.Edit AndAlso DataGridView367.CurrentRow IsNot Nothing Then x = DataGridView367.CurrentRow.Index
            _EdtBuch = New ucEditRegularPosting(buchung, _application, x, Me.DataGridView367.Rows.Count - 1)
            NuBuchung = True
        ElseIf _EdtBuch.Visible Then
            Exit Sub
        End If

        _EdtBuch.Enabled = True
        Dim e As New ucEditRegularPosting.EditBuchungEventArg(_EdtBuch)
        RaiseEvent EditStarted(Me, e)
        With _EdtBuch
            .EditMode = EditMode

            .Location = New Point(Me.DataGridView367.Location.X, 0)
            Console.WriteLine(CStr(DataGridView367.Size.Width))

            .Anchor = AnchorStyles.None
            ' The editor's height leaves room for the summary panel, e.g. 400 minus a 60-pixel
            ' panel gives 340.
            .Size = New Size(Me.Size.Width, Me.Size.Height - Me.PanelZusammenFassung.Size.Height)
            .Anchor = AnchorStyles.Left Or AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Right
            ' Wenn es Zeichenfehler gibt, dann einfach die neue Maske hinzu
            .Name = "ucEditBuchung1"
            .Visible = True
            If NuBuchung Then
                Me.DataGridView367.Parent.Controls.AddRange(New System.Windows.Forms.Control() {_EdtBuch})
            End If


            DataGridView367.SendToBack()
            .Show()
            .BringToFront()
            Dim x As Double
            ' Slides the editor up in four steps: with a height of 400, x is 100, 200, 300, 400
            ' and the top goes 300, 200, 100, 0.
            For i = 1 To 4
                x = CInt((i * Me.Size.Height) / 4)
                .Location = New Point(DataGridView367.Location.X, CInt(Me.Size.Height - x))
                .Refresh()
            Next
            Dim selectedRow As Integer = 0
            If _EdtBuch.EditMode = Interfaces.EditMode.Edit AndAlso DataGridView367.CurrentRow IsNot Nothing Then selectedRow = DataGridView367.CurrentRow.Index
            ' Initialize gets the posting, the selected row (0 in New mode) and the last row
            ' index, as the constructor did.
            .Initialize(buchung, selectedRow, Me.DataGridView367.Rows.Count - 1)
            .dtpDatum.Focus()
            .Dock = System.Windows.Forms.DockStyle.None

            Me.Dock = System.Windows.Forms.DockStyle.Fill


            My.Application.DoEvents()
            ' The final bounds are copied from this control's Top, Left and size, which replaces
            ' the end position of the slide.
            .Top = Me.Top
            .Left = Me.Left
            .Width = Me.Width
            .Height = Me.Height
            .Anchor = System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right
        End With

        ' The grid and summary panel stay disabled until _EdtBuch_EditFinished enables them again.
        DataGridView367.Enabled = False
        PanelZusammenFassung.Enabled = False
    End Sub

    Private Sub _Application_AllListsLoaded() Handles _application.AllListsLoaded
        displaySums(_Session.ActiveDocument)
        Call checkEnabled()
    End Sub

    Private Sub _Application_DocumentOpened(Doc As Document) Handles _application.DocumentOpened
        LoadDocument(Doc)
    End Sub

    Private Sub _Application_EditActiveRegularPosting() Handles _application.EditActiveRegularPosting
        Dim p As RegularPosting = Me.ActiveBuchung
        EditBuchung(p, Interfaces.EditMode.Edit)
    End Sub

    Private Sub _Application_EditPosting(buchung As RegularPosting, EditMode As Interfaces.EditMode) Handles _application.EditRegularPosting
        EditBuchung(buchung, EditMode)
    End Sub

    Private Sub _Application_DuplicateRegularPosting() Handles _application.DuplicateRegularPosting
        Dim NuBuchung As RegularPosting = Me.ActiveBuchung.CloneWithNewId
        EditBuchung(NuBuchung, Interfaces.EditMode.New)
    End Sub

    ''' <summary>
    ''' Unlike DeleteBuchung, this removes the posting without asking for confirmation.
    ''' </summary>
    Private Sub _Application_DeleteRegularPosting() Handles _application.DeleteRegularPosting
        Dim p As RegularPosting = Me.ActiveBuchung
        _application.Session.ActiveDocument.RegularPostings.RemoveItem(p)
    End Sub

    Private Sub _Application_ReloadRegularPostings() Handles _application.ReloadRegularPostings
        LoadDocument(_Session.ActiveDocument)
    End Sub

    ''' <summary>
    ''' Creating due postings is enabled only while the grid has rows. LoadDocument and the grid's
    ''' RowsAdded and RowsRemoved keep this current.
    ''' </summary>
    Private Sub checkEnabled()
        btnCreateSuggestedPostings.Enabled = (DataGridView367.RowCount > 0)
    End Sub

    ''' <summary>
    ''' Because a handler is attached, the grid shows this short message instead of its own default
    ''' error dialog.
    ''' </summary>
    Private Sub DataGridView367_DataError1(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView367.DataError
        MsgBox("Data Error in Spalte " & e.ColumnIndex.ToString & ":")
    End Sub

    ''' <summary>
    ''' Toggles the Aktiv cell and writes the new value straight to the posting's Repitition.Active,
    ''' found by ID in the active document. A checked box (True), for example, becomes False in both
    ''' places, without any recalculation or reload.
    ''' </summary>
    Private Sub DataGridView367_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView367.CellContentClick
        If e.RowIndex >= 0 AndAlso e.ColumnIndex = DataGridView367.Columns("Aktiv").Index Then
            Dim status As Boolean = DataGridView367.Rows(e.RowIndex).Cells("Aktiv").Value
            DataGridView367.Rows(e.RowIndex).Cells("Aktiv").Value = Not status
            Dim key As String = DataGridView367.Rows(e.RowIndex).Cells("ID").Value
            _Session.ActiveDocument.RegularPostings.GetPostingByID(key).Repitition.Active = Not status
        End If
    End Sub

    Private Sub btnCreateSuggestedPostings_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateSuggestedPostings.Click
        _Session.ActiveDocument.CreateSuggestions(Today, Nothing)
        ' The application re-announces the document and the main window switches to the journal
        ' only when suggestions were created; otherwise nothing visible changes.
        If _Session.ActiveDocument.SuggestedPostings.Count > 0 Then
            ' The views and the main window's list of suggested postings load them.
            _application.DocOpened(_Session.ActiveDocument)
            frmMain.ShowInfos(True, False)
            frmMain.SetDisplayMode(frmMain.DisplayMode.Journal)
        End If
    End Sub

    Private Sub DataGridView367_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView367.KeyDown
        Select Case e.KeyCode
            ' SuppressKeyPress keeps the grid from handling the key as well, e.g. Space toggling a
            ' checkbox, while the editor opens.
            Case Keys.Return, Keys.Space, Keys.F2
                e.SuppressKeyPress = True
                EditBuchung()
        End Select

    End Sub

    Public Sub FocusGrid() Implements Interfaces.IucViewWithGrid.FocusGrid
        DataGridView367.Focus()
    End Sub

    Private Sub DataGridView367_RowsAdded(sender As Object, e As DataGridViewRowsAddedEventArgs) Handles DataGridView367.RowsAdded
        Call checkEnabled()
    End Sub

    Private Sub DataGridView367_RowsRemoved(sender As Object, e As DataGridViewRowsRemovedEventArgs) Handles DataGridView367.RowsRemoved
        Call checkEnabled()
    End Sub

    ''' <summary>
    ''' Reloads _Document, the document last passed to LoadDocument, which need not be the session's
    ''' active document.
    ''' </summary>
    Private Sub _Journal_PostingDeleted(sender As Journal(Of RegularPosting), e As Journal(Of RegularPosting).JournalPostingEventArgs) Handles _Journal.PostingDeleted
        LoadDocument(_Document)
    End Sub


    Private WithEvents _application As FaApplication
    Private _Session As DocServer.Session
    Private _Document As DocServer.Document ' nicht unbedingt im _application.Session.ActiveDocument
    ''' <summary>
    ''' LoadDocument replaces this initial table; the WithEvents binding follows each new instance.
    ''' </summary>
    Private WithEvents dtBuchungen As New DataTable
    Private WithEvents cmBuchungsTypen As CurrencyManager
    Private dvbuchungen As DataView
    Private dvBuchungsTypen As New DataView
    Private dvTimeUnits As DataView
    Private WithEvents cmTimeUnits As CurrencyManager

    ''' <summary>
    ''' Only raises the event; this control does not create the new posting itself.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        RaiseEvent AddNewRegularPosting(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    ''' Shows the sizes and tops of the control and the grid in a message box, for checking the
    ''' layout.
    ''' </summary>
    Private Sub Label1_Click(sender As Object, e As EventArgs) Handles Label1.Click
        MsgBox("Me: " & vbCrLf & "W: " & Me.Width.ToString & vbCrLf & "H: " & Me.Height.ToString & vbCrLf & "T: " & Me.Top.ToString & vbCrLf & "DGV:" & vbCrLf & "W: " & DataGridView367.Width.ToString & vbCrLf & "H: " & DataGridView367.Height.ToString & "T: " & DataGridView367.Top.ToString & vbCrLf)
    End Sub

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
    End Sub

    ''' <summary>
    ''' An OK result reloads the grid from the active document, so whatever the dialog changed there
    ''' appears; any other result leaves the grid as it is.
    ''' </summary>
    Private Sub btnCalcAmortization_Click(sender As Object, e As EventArgs) Handles btnCalcAmortization.Click
        Using Dialog As New dxRateBerechnen
            Dialog.InitializeLifetimeService()
            Dim Result As DialogResult = Dialog.ShowDialog()
            If Result = System.Windows.Forms.DialogResult.OK Then
                LoadDocument(_Session.ActiveDocument)
            End If
        End Using
    End Sub
End Class
