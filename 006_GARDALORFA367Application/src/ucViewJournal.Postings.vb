Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports GARDALOR.FA367.DocServer

Partial Public Class ucViewJournal
    Inherits System.Windows.Forms.UserControl
    Implements Interfaces.IucViewWithGrid

#Region "Felder"

    Private WithEvents cmBuchungsTypen As CurrencyManager
    Private WithEvents _application As FaApplication
    Private WithEvents _Document As Document
    Private WithEvents _EdtBuch As ucEditBuchung
    Private WithEvents _Journal As Journal(Of JournalPosting)

    ''' <summary>
    ''' Claims and payments, which the journal shows negative, shown positive (Ansicht menu).
    ''' </summary>
    Friend PositiveVerrechnungen As Boolean

#End Region

    ''' <summary>
    ''' Initialisiert das Control.
    ''' </summary>
    ''' <param name="Application">Die Hauptanwendung</param>
    Friend Sub Initialize(ByVal Application As FaApplication)
        _application = Application
        _Session = Application.Session

        txtRestSchuld.Text = ""

        ApplyScaleSafeLayout()
    End Sub

    Private Function ScaleWidth(ByVal widthAt96Dpi As Integer) As Integer
        Dim dpi As Single = 96.0F
        ' Any failure leaves dpi at 96, so the width is returned unscaled.
        Try
            Using g As System.Drawing.Graphics = Me.CreateGraphics()
                dpi = g.DpiX
            End Using
        Catch ex As Exception
            'Wenn nicht ermittelt werden kann, bleibt der Standardwert bei 96dpi
        End Try
        ' Ceiling rounds partial pixels up. For example, 100 at 144 dpi gives 150, and 10 at 120
        ' dpi gives 12.5, which becomes 13.
        Return CInt(Math.Ceiling(widthAt96Dpi * dpi / 96.0F))
    End Function

    Private Sub ApplyScaleSafeLayout()
        ' No layout is done while any of the three controls is still Nothing.
        If DataGridView367 Is Nothing OrElse PanelHfInfo Is Nothing OrElse PanelZusammenFassung Is Nothing Then Return

        DataGridView367.Left = 0
        PanelHfInfo.Left = 0

        ' A hidden summary panel gives its height back to the grid. With a client height of 600
        ' and a summary of 80, 520 remains.
        Dim summaryHeight As Integer = If(PanelZusammenFassung.Visible, PanelZusammenFassung.Height, 0)
        Dim availableHeight As Integer = Math.Max(0, Me.ClientSize.Height - summaryHeight)

        Try
            DataGridView367.Width = Math.Max(0, Me.ClientSize.Width)
            PanelHfInfo.Width = Math.Max(0, Me.ClientSize.Width)

            ' The grid fills down to the summary panel. With 520 available and Top 30, the height
            ' is 490. It is clamped to 0 when the window is shorter.
            DataGridView367.Height = Math.Max(0, availableHeight - DataGridView367.Top)
            PanelHfInfo.Height = Math.Max(0, availableHeight - PanelHfInfo.Top)
        Catch ex As Exception
        End Try

        ' The editor is sized after the grid so it matches the grid parent's current size.
        LayoutBuchungEditor()
    End Sub

    Private Sub LayoutBuchungEditor()
        If _EdtBuch Is Nothing OrElse Not _EdtBuch.Visible Then Return

        Dim targetControl As Control = DataGridView367.Parent
        If targetControl Is Nothing Then Return

        With _EdtBuch
            .AutoScroll = True
            ' Below 673x386 the editor shows scrollbars instead of shrinking further.
            .AutoScrollMinSize = New Size(673, 386)
            .Location = New Point(0, 0)
            ' The editor covers the whole client area of the grid's parent, and therefore the grid
            ' too.
            .Size = New Size(Math.Max(0, targetControl.ClientSize.Width), Math.Max(0, targetControl.ClientSize.Height))
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        End With
    End Sub

    Private Sub ucViewJournal_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged, PanelZusammenFassung.SizeChanged
        ApplyScaleSafeLayout()
    End Sub

    ''' <summary>
    ''' Die Methode gibt die aktuelle Buchungsposition zurück.
    ''' </summary>
    Public ReadOnly Property CurrentPosting() As JournalPosting
        Get
            ' ActiveBuchung is only called when data is bound and a row is current. Otherwise the
            ' result is Nothing.
            If DataGridView367.DataSource IsNot Nothing AndAlso DataGridView367.CurrentRow IsNot Nothing Then Return ActiveBuchung()
            Return Nothing
        End Get
    End Property

    Public Sub FocusGrid() Implements Interfaces.IucViewWithGrid.FocusGrid
        DataGridView367.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the table from the document's journal. Without a document, or with an empty
    ''' journal, the grid is hidden and the info panel asks for the main claim.
    ''' </summary>
    Friend Sub LoadDocument(ByVal FA As Document)
        _Document = FA
        dtBuchungen = New DataTable
        With dtBuchungen.Columns
            .Add("Datum", GetType(Date))
            .Add("BT", GetType(String))
            .Add("Bezeichnung", GetType(String))
            .Add("Verzinsung", GetType(String))
            .Add("Zinssatz", GetType(String))
            .Add("Verrechnung", GetType(String))
            .Add("ForderungZahlung", GetType(String))
            .Add("Kosten", GetType(String))
            .Add("Rest", GetType(String))
            .Add("ID", GetType(String))
        End With
        If FA IsNot Nothing Then
            For Each buch As JournalPosting In FA.Journal.GetAllListEntries
                Dim DR As DataRow = dtBuchungen.NewRow
                FilldataRow(DR, buch)
                dtBuchungen.Rows.Add(DR)
            Next
        End If
        dtBuchungen.AcceptChanges()
        dvbuchungen = New DataView(dtBuchungen)
        dvbuchungen.AllowDelete = False
        dvbuchungen.AllowNew = False

        With DataGridView367
            .AutoGenerateColumns = False
            .DefaultCellStyle.BackColor = My.Settings.GridViewDefaultCellStyleBackColor
            .DefaultCellStyle.ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
            .AlternatingRowsDefaultCellStyle.BackColor = My.Settings.GridViewAlternateCellStyleBackColor
            .AlternatingRowsDefaultCellStyle.ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
            ' Columns are built once, so widths the user chose survive a reload.
            If Not _ColumnsGenerated Then
                AddColumns(DataGridView367)
                _ColumnsGenerated = True
                ApplyColumnWidthSetting()
            End If
            .DataSource = dvbuchungen
        End With

        Dim isEmpty As Boolean = (dtBuchungen.Rows.Count = 0)
        PanelHfInfo.Visible = isEmpty AndAlso FA IsNot Nothing
        DataGridView367.Visible = Not isEmpty
        displaySums(FA)

        If FA Is Nothing Then
            _Journal = Nothing
        Else
            _Journal = FA.Journal
        End If
    End Sub

    ''' <summary>
    ''' Grid columns in the order of the table; each DataPropertyName is the table column of the
    ''' same name.
    ''' </summary>
    Private Sub AddColumns(ByVal dGridView As DataGridView)
        With dGridView.Columns
            .Clear()
            .Add("Datum", "Datum")
            .Add("BT", "Buchungs-Typ")
            .Add("Bezeichnung", "Bezeichnung / Buchungstext")
            .Add("Verzinsung", "Verzinsung")
            .Add("Zinssatz", "Aktueller Zinssatz")
            .Add("Verrechnung", "Verrechnung")
            .Add("ForderungZahlung", "Forderung / Zahlung")
            .Add("Kosten", "Kosten")
            .Add("Rest", "Restschuld")
            .Add("ID", "ID")
        End With
        For Each col As DataGridViewColumn In dGridView.Columns
            col.DataPropertyName = col.Name
            col.SortMode = DataGridViewColumnSortMode.NotSortable
            col.HeaderCell.Style.WrapMode = DataGridViewTriState.True
        Next
        dGridView.Columns("Datum").DefaultCellStyle.Format = "dd.MM.yyyy"
        For Each name As String In New String() {"ForderungZahlung", "Kosten", "Rest"}
            dGridView.Columns(name).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
        dGridView.Columns("ID").Visible = False
        SetStandardColumnSize(dGridView, False)
    End Sub

    Private Sub FilldataRow(ByVal DR As DataRow, ByVal buch As JournalPosting)
        With buch
            DR("ID") = .ID
            DR("Datum") = .Date
            DR("BT") = PostingEnums.PostingTypeDisplay(.PostingType)
            DR("Bezeichnung") = .Text
            If .IsReferring Then
                DR("Verrechnung") = .ReferenceGroupDisplay
            Else
                DR("Verrechnung") = ""
            End If
            If .IsInterested Or .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit Then
                DR("Verzinsung") = .InterestRateDisplay(True)
                DR("Zinssatz") = .GetAbsoluteRateDisplay(InterestManager.GetBaseRateAt(.Date, .document), False)
            Else
                DR("Verzinsung") = ""
                DR("Zinssatz") = ""
            End If
            DR("ForderungZahlung") = Display.AmountDebitPaymentDisplay(buch, PositiveVerrechnungen)
            DR("Kosten") = Display.BetragKostenDisplay(buch, False)
            DR("Rest") = Display.FormatDec(.RestList.Sum, False, False)
        End With
    End Sub

    ''' <summary>
    ''' Fills the summary panel from the document's accounts; without a document it is cleared.
    ''' </summary>
    Private Sub displaySums(ByVal Fa As Document)
        If Fa Is Nothing Then
            For Each t As TextBox In New TextBox() {txtForderungen, txtZahlungen, txtZinsen, txtTituliert, txtKosten, txtRestSchuld, txtUeberzahlung, txtErsteBuchung, txtLetzteBuchung}
                t.Text = ""
            Next
            txtUeberzahlung.Visible = False
            lblUeberzahlung.Visible = False
            picGetilgt.Visible = False
            lblGetilgt.Visible = False
            Return
        End If
        txtForderungen.Text = Format(Fa.SumOfDebits, DocServer.Configuration.FormatBetrag)
        txtZahlungen.Text = Format(Fa.SumOfPayments, DocServer.Configuration.FormatBetrag)
        txtZinsen.Text = Format(Fa.SumOfInterests, DocServer.Configuration.FormatBetrag)
        ' As the statement's "Davon tituliert": all credits of the accounts less the payments.
        txtTituliert.Text = Format(Fa.AccountManager.Sum(AccountGroup.AccountGroupEnum.All, False).Credit - Fa.SumOfPayments, DocServer.Configuration.FormatBetrag)
        txtKosten.Text = Format(Fa.SumOfCosts, DocServer.Configuration.FormatBetrag)
        Dim rest As Decimal = Fa.AccountManager.OverallBalanceWithoutOverpay
        txtRestSchuld.Text = Format(rest, DocServer.Configuration.FormatBetrag)
        Dim overpay As Decimal = Fa.AccountManager.SumOfOverpayment
        txtUeberzahlung.Text = Format(overpay, DocServer.Configuration.FormatBetrag)
        txtUeberzahlung.Visible = (overpay <> 0)
        lblUeberzahlung.Visible = (overpay <> 0)
        txtErsteBuchung.Text = If(Fa.FirstDate.HasValue, Format(Fa.FirstDate.Value, DocServer.Configuration.FormatDatum), "")
        txtLetzteBuchung.Text = If(Fa.LastDate.HasValue, Format(Fa.LastDate.Value, DocServer.Configuration.FormatDatum), "")
        ' "Bezahlt" shows once postings exist and nothing is left to pay.
        picGetilgt.Visible = (Fa.Journal.Count > 0 AndAlso rest <= 0)
        lblGetilgt.Visible = picGetilgt.Visible
    End Sub

    Private Function ActiveDataRow() As DataRow
        Return Tools.GetFirstSelectedDataRow(DataGridView367)
    End Function

    ''' <summary>
    ''' The posting of the selected row, or Nothing when no row is selected.
    ''' </summary>
    Private Function ActiveBuchung() As JournalPosting
        Dim data As DataRow = Me.ActiveDataRow
        If data Is Nothing Then Return Nothing
        Dim key As String = data.Item("ID").ToString
        Try
            Return _application.Session.ActiveDocument.GetPostingByID(key)
        Catch ex As Exception
            reporting.ErrorMessage("Interner Fehler: Der angegebene Schlüssel wurde nicht gefunden! (" & key & ")", ex)
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Opens the editor on a new posting of the given type, proposed by the document from its last
    ''' posting of that type. A non-empty text replaces the proposed one.
    ''' </summary>
    Friend Sub NewBuchung(ByVal PostingType As PostingEnums.PostingTypeEnum, ByVal Text As String)
        If _Session Is Nothing OrElse _Session.ActiveDocument Is Nothing Then Exit Sub
        Dim NuBuchung As JournalPosting = _Session.ActiveDocument.NewDefaultBuchung(PostingType)
        If Text <> "" Then NuBuchung.Text = Text
        EditBuchung(NuBuchung, Interfaces.EditMode.New)
    End Sub

    Private Sub EditBuchung()
        Dim buchung As JournalPosting = ActiveBuchung()
        If buchung IsNot Nothing Then EditBuchung(buchung, Interfaces.EditMode.Edit)
    End Sub

    Friend Sub DuplicateBuchung()
        Dim buchung As JournalPosting = ActiveBuchung()
        If buchung IsNot Nothing Then EditBuchung(buchung.CloneWithNewId, Interfaces.EditMode.New)
    End Sub

    Friend Sub DeleteBuchung()
        Dim buchung As JournalPosting = ActiveBuchung()
        If buchung Is Nothing Then Exit Sub
        If MsgBox("Sind Sie sicher, dass Sie die Buchung vom " & Format(buchung.Date, DocServer.Configuration.FormatDatum) & ": " & vbCrLf & PostingEnums.PostingTypeDisplay(buchung.PostingType) & " (" & Format(buchung.Amount, DocServer.Configuration.FormatBetrag) & ")" & vbCrLf & "löschen wollen?", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
            _Session.ActiveDocument.Journal.RemoveItem(buchung)
            _Session.ActiveDocument.Recalculate()
            LoadDocument(_Session.ActiveDocument)
        End If
    End Sub

    ''' <summary>
    ''' The editor is created once and then reused; it covers the grid until EditFinished. While it
    ''' is visible, further edit requests are ignored.
    ''' </summary>
    Private Sub EditBuchung(ByVal buchung As JournalPosting, ByVal EditMode As Interfaces.EditMode)
        If buchung Is Nothing Then Exit Sub
        Dim index As Integer = 0
        If EditMode = Interfaces.EditMode.Edit AndAlso DataGridView367.CurrentRow IsNot Nothing Then index = DataGridView367.CurrentRow.Index
        If _EdtBuch Is Nothing Then
            _EdtBuch = New ucEditBuchung(buchung, _application, index, DataGridView367.Rows.Count - 1, EditMode)
            _EdtBuch.Name = "ucEditBuchung1"
            DataGridView367.Parent.Controls.Add(_EdtBuch)
        ElseIf _EdtBuch.Visible Then
            Exit Sub
        End If

        RaiseEvent EditStarted(Me, New ucEditBuchung.EditBuchungEventArg(_EdtBuch))
        _EdtBuch.EditMode = EditMode
        _EdtBuch.Enabled = True
        _EdtBuch.Visible = True
        LayoutBuchungEditor()
        _EdtBuch.BringToFront()
        _EdtBuch.Initialize(buchung, index, DataGridView367.Rows.Count - 1)
        _EdtBuch.dtpDatum.Focus()

        ' Grid and summary stay disabled until EditFinished turns them back on.
        DataGridView367.Enabled = False
        PanelZusammenFassung.Enabled = False
    End Sub

    Private Sub _EdtBuch_EditFinished(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _EdtBuch.EditFinished
        _EdtBuch.Visible = False
        _EdtBuch.Enabled = False
        DataGridView367.Enabled = True
        PanelZusammenFassung.Enabled = True
        DataGridView367.BringToFront()
        RaiseEvent EditFinished(Me, e)
    End Sub

    Private Sub _EdtBuch_EditModeChanged(EditMode As Interfaces.EditMode, ByRef currentBuchung As JournalPosting) Handles _EdtBuch.EditModeChanged
        RaiseEvent EditModeChanged(EditMode)
    End Sub

    ''' <summary>
    ''' Selects the row the editor asks for and hands over its posting; past the last row Success
    ''' stays False.
    ''' </summary>
    Private Sub _EdtBuch_RequestNextBuchung(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _EdtBuch.RequestNextBuchung
        If e.Index >= 0 AndAlso e.Index < DataGridView367.Rows.Count Then
            DataGridView367.CurrentCell = DataGridView367.Rows(e.Index).Cells("Datum")
            e.NewBuchung = ActiveBuchung()
            e.Success = (e.NewBuchung IsNot Nothing)
        Else
            e.Success = False
        End If
    End Sub

    ''' <summary>
    ''' A new posting is added to the journal; an edited one is already changed in place and is
    ''' sorted in by its date. Either way the document is recalculated and the grid reloaded.
    ''' </summary>
    Private Sub _EdtBuch_SavedBuchung(sender As Object, e As ucEditBuchung.EditBuchungEventArg) Handles _EdtBuch.SavedBuchung
        If Not e.Cancel AndAlso e.editMode = Interfaces.EditMode.New Then
            _Session.ActiveDocument.Journal.Add(e.Buchung, PostingEnums.PostingAddFlags.NORMAL)
        Else
            ' An edited date may move the posting: it is sorted in as Journal.Add sorts a new one.
            _Session.ActiveDocument.Journal.Sort()
        End If
        _Session.ActiveDocument.Recalculate()
        LoadDocument(_Session.ActiveDocument)
        RaiseEvent SavedBuchung(sender, e)
    End Sub

    Private Sub _Application_DocumentOpened(Doc As Document) Handles _application.DocumentOpened
        LoadDocument(Doc)
    End Sub

    Private Sub _Application_AllListsLoaded() Handles _application.AllListsLoaded
        displaySums(_Session.ActiveDocument)
    End Sub

    Private Sub _Application_EditActivePosting() Handles _application.EditActivePosting
        EditBuchung()
    End Sub

    Private Sub _Journal_PostingDeleted(sender As Journal(Of JournalPosting), e As Journal(Of JournalPosting).JournalPostingEventArgs) Handles _Journal.PostingDeleted
        LoadDocument(_Document)
    End Sub

    ''' <summary>
    ''' The document raises this once it has booked the journal again without the posting, so the
    ''' sums shown are those after the deletion.
    ''' </summary>
    Private Sub _Document_PostingDeleted(sender As Object, e As EventArgs) Handles _Document.PostingDeleted
        displaySums(_Document)
    End Sub

    ''' <summary>
    ''' A row added to the journal's table means the journal is no longer empty: the grid replaces
    ''' the hint to enter the main claim.
    ''' </summary>
    Private Sub dtBuchungen_RowChanged(sender As Object, e As DataRowChangeEventArgs) Handles dtBuchungen.RowChanged
        If e.Action = DataRowAction.Add Then
            PanelHfInfo.Visible = False
            DataGridView367.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The main claim: the factory proposes it from the header while the journal is empty.
    ''' </summary>
    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click, CMenuNeueBuchungAnlegenToolStripMenuItem.Click
        NewStandardBuchung()
    End Sub

    ''' <summary>
    ''' The standard posting the factory proposes: the main claim while the journal is empty,
    ''' else the type most used so far.
    ''' </summary>
    Friend Sub NewStandardBuchung()
        If _Session Is Nothing OrElse _Session.ActiveDocument Is Nothing Then Exit Sub
        EditBuchung(PostingFactory.CreateDefaultJournalPosting(_Session.ActiveDocument, False), Interfaces.EditMode.New)
    End Sub

    Private Sub btnForderung_Click(sender As Object, e As EventArgs) Handles btnForderung.Click
        NewBuchung(PostingEnums.PostingTypeEnum.Forderungsänderung, "")
    End Sub

    Private Sub btnZahlung_Click(sender As Object, e As EventArgs) Handles btnZahlung.Click
        NewBuchung(PostingEnums.PostingTypeEnum.Zahlung, "")
    End Sub

    Private Sub btnZahlungHF_Click(sender As Object, e As EventArgs) Handles btnZahlungHF.Click
        NewBuchung(PostingEnums.PostingTypeEnum.ZahlungAufHF, "")
    End Sub

    Private Sub btnEdit_Click(sender As Object, e As EventArgs) Handles btnEdit.Click, CMenuStripJournalEditPosting.Click, DataGridView367.CellDoubleClick
        EditBuchung()
    End Sub

    Private Sub CMenuBuchungDuplizierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMenuBuchungDuplizierenToolStripMenuItem.Click
        DuplicateBuchung()
    End Sub

    Private Sub CMenuBuchungLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CMenuBuchungLöschenToolStripMenuItem.Click
        DeleteBuchung()
    End Sub

    ''' <summary>
    ''' Edit, delete and duplicate need a focused posting. Info lists the payments explicitly
    ''' allocated to a claim, so it is offered for claims.
    ''' </summary>
    Private Sub CMenuStripJournal_Opening(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles CMenuStripJournal.Opening
        Dim buchung As JournalPosting = CurrentPosting
        CMenuStripJournalEditPosting.Enabled = buchung IsNot Nothing
        CMenuBuchungLöschenToolStripMenuItem.Enabled = buchung IsNot Nothing
        CMenuBuchungDuplizierenToolStripMenuItem.Enabled = buchung IsNot Nothing
        InfoToolStripMenuItem.Visible = buchung IsNot Nothing AndAlso buchung.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
    End Sub

    ''' <summary>
    ''' The postings explicitly allocated to the focused claim; the dialog's button removes all of
    ''' these allocations and the journal is booked again.
    ''' </summary>
    Private Sub InfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles InfoToolStripMenuItem.Click
        Dim buchung As JournalPosting = CurrentPosting
        If buchung Is Nothing Then Exit Sub
        Dim am As AccountManager = _Session.ActiveDocument.AccountManager
        Using f As New frmBuchungVerrechnung
            f.LoadData(buchung, am.GetExplicitJournalReferencesTo(buchung), am.GetExplicitRegularReferencesTo(buchung), am.GetExplicitSuggestedReferencesTo(buchung))
            If f.ShowDialog(Me) = DialogResult.OK Then
                am.RemoveAllPostReferencesTo(buchung)
                _Session.ActiveDocument.Recalculate()
                LoadDocument(_Session.ActiveDocument)
            End If
        End Using
    End Sub

    ''' <summary>
    ''' A click on the allocation of a payment opens the posting, whose editor holds its
    ''' allocations.
    ''' </summary>
    Private Sub DataGridView367_CellContentClick(sender As Object, e As DataGridViewCellEventArgs) Handles DataGridView367.CellContentClick
        If e.RowIndex < 0 OrElse e.ColumnIndex <> DataGridView367.Columns("Verrechnung").Index Then Exit Sub
        If CStr(DataGridView367.Rows(e.RowIndex).Cells(e.ColumnIndex).Value) <> "" Then EditBuchung()
    End Sub

    ''' <summary>
    ''' A cell value the grid cannot show is logged; the row keeps what the table holds.
    ''' </summary>
    Private Sub DataGridView367_DataError(sender As Object, e As DataGridViewDataErrorEventArgs) Handles DataGridView367.DataError
        reporting.Write("Journal, Zeile " & e.RowIndex & ", Spalte " & e.ColumnIndex & ": " & If(e.Exception Is Nothing, "", e.Exception.Message))
        e.ThrowException = False
    End Sub

    Private Sub DataGridView367_KeyDown(sender As Object, e As KeyEventArgs) Handles DataGridView367.KeyDown
        Select Case e.KeyCode
            Case Keys.Return, Keys.Space, Keys.F2
                e.SuppressKeyPress = True
                EditBuchung()
        End Select
    End Sub

    ''' <summary>
    ''' The fee dialog books the lawyer and court fees itself; after OK the journal is recalculated
    ''' and reloaded.
    ''' </summary>
    Private Sub btnAnwaltGerichtKosten_Click(sender As Object, e As EventArgs) Handles btnAnwaltGerichtKosten.Click
        If _Session Is Nothing OrElse _Session.ActiveDocument Is Nothing Then Exit Sub
        Using frm As New frmGebuehrenErfassen
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _Session.ActiveDocument.Recalculate()
                LoadDocument(_Session.ActiveDocument)
            End If
        End Using
    End Sub

End Class
