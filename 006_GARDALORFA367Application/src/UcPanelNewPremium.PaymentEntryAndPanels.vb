' Handles the file grid of the premium panel: posting menu actions, the visibility of the payment,
' sums and video panels, PDF export and printing of the grid, a cell tooltip and saving and
' restoring column widths. Menu toggles apply a layout and write their checked state to
' My.Settings, and SetColumnWidth reads those settings back to restore column widths. Column
' widths are stored as a semicolon-separated string that SaveFMColumns writes and LoadFMColumns
' reads in column order. Focus changes in the grid update _CurrentRow and then call SetDetailData.
' Code inside the #If False blocks is not compiled.
Imports GARDALOR.FA367

Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl


#If False Then ' repeats: the delegates and enums are built from UcPanelNewPremium.BatchAndTypes.vb
#Region "Delegaten"

    'Reload from Outside
    Public Delegate Sub RefreshDGVCallback()

    'Delegates for Overlaymessage
    Private Delegate Sub btnEnableDelegate(ByVal btn As Control, ByVal Value As Boolean)
    Private Delegate Sub delegateButtonEnable()

    'Action for every row in Filemanager
    Private Delegate Sub ListActionDelegate(ByRef DRV367 As System.Data.DataRowView)

    Private Delegate Sub SetAutoCompletionDelegate(Box As TextBox, Value As String)
    Private Delegate Sub TextboxValueDelegate(ByVal Box As TextBox, ByVal Value As Double)

#End Region

#Region "Felder"

    ''' <summary>
    ''' Values inside this block are never compiled, so nothing here can use these enums while the
    ''' block stays False.
    ''' </summary>
    Private Enum EmpfaengerEnum
        Gläubiger = 0
        Schuldner = 1
    End Enum

    Private Enum FilterValueEnum
        None = 0
        Markierte = 1
        RestSchuld = 2
        VorliegendeZahlungen = 3
        VorliegendeForderungen = 4
        LetzteBuchungÄlterAls1Jahr = 5
        LetzteBuchungJuengerAls2Monate = 6
    End Enum

#End Region 'Felder
#End If

#Region "Events"

#If False Then ' repeats: txtBoxBetrag_KeyDown to LöschenVorliegendeZahlungen are built from UcPanelNewPremium.FileActions.vb
    ''' <summary>
    ''' Up and PageUp move the grid focus one row up and Down and PageDown move it one row down, so
    ''' the user can step through files while typing a payment; e.Handled stops the text box from
    ''' acting on the same key.
    ''' </summary>
    Private Sub txtBoxBetrag_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBoxBetrag.KeyDown, txtZahlungText.KeyDown

        Select Case e.KeyCode
            Case Keys.PageUp, Keys.Up
                SelectNext(-1)
                e.Handled = True
            Case Keys.PageDown, Keys.Down
                SelectNext(1)
                e.Handled = True
            Case Else

        End Select

    End Sub

    ''' <summary>
    ''' Returns False on an empty grid without moving. DoEvents lets the grid's FocusedRowChanged
    ''' handling run before the caller continues.
    ''' </summary>
    Private Function MoveFirst() As Boolean

        If Not dxGridViewFiles.RowCount = 0 Then
            dxGridViewFiles.MoveFirst()
            My.Application.DoEvents()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Only the sign of Direction matters. At either end it stays put and returns False: with 5
    ''' rows and focus on handle 4, Direction 1 returns False.
    ''' </summary>
    Private Function SelectNext(Direction As Int16) As Boolean

        'Move to next Selection
        If dxGridViewFiles.GetFocusedDataRow() Is Nothing Then Return False

        Dim RowCurrent As Integer = dxGridViewFiles.FocusedRowHandle
        If Direction > 0 AndAlso RowCurrent < dxGridViewFiles.RowCount - 1 Then
            dxGridViewFiles.MoveNext()
            My.Application.DoEvents()
            Return True
        ElseIf Direction < 0 AndAlso RowCurrent > 0 Then
            dxGridViewFiles.MovePrev()
            My.Application.DoEvents()
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Makes Enter book the payment only while one of the three entry fields has focus; when focus
    ''' leaves them, AcceptButton is cleared so Enter elsewhere books nothing.
    ''' </summary>
    Private Sub txtBoxBetrag_TextChanged(sender As Object, e As EventArgs) Handles txtBoxBetrag.GotFocus, txtBoxBetrag.LostFocus, dtpZahlung.GotFocus, dtpZahlung.LostFocus, txtZahlungText.GotFocus, txtZahlungText.LostFocus

        If (txtBoxBetrag.Focused OrElse dtpZahlung.Focused) OrElse (txtZahlungText.Focused) Then
            frmMain.AcceptButton = btnZahlungseingangBuchen
        Else
            frmMain.AcceptButton = Nothing
        End If

    End Sub

    Private Sub CheckEnabledZahlungsButton()
        Dim d As Decimal = 0
        Decimal.TryParse(txtBoxBetrag.Text, d)
        ' The button is enabled only when the amount parses to a non-zero value, the text is not
        ' blank and the date lies between 1900 and tomorrow; unparsable text leaves d at 0 and
        ' disables it.
        If Not d = 0 AndAlso Not txtZahlungText.Text.Trim = "" AndAlso dtpZahlung.Value <= Tomorrow() AndAlso Not dtpZahlung.Value < CDate("01.01.1900") Then
            btnZahlungseingangBuchen.Enabled = True
        Else
            btnZahlungseingangBuchen.Enabled = False
        End If
    End Sub

    Private Sub txtBoxBetrag_TextChanged_1(sender As Object, e As EventArgs) Handles txtBoxBetrag.TextChanged, dtpZahlung.ValueChanged, txtZahlungText.TextChanged

        CheckEnabledZahlungsButton()

    End Sub

    Private Function Tomorrow() As Date
        Return DateAdd(DateInterval.Day, 1, Today)
    End Function

    ''' <summary>
    ''' Returns True at the first row whose Selected value is true. Any exception, for example a
    ''' DBNull that CBool cannot convert, makes the result False.
    ''' </summary>
    Private Function AnySelected() As Boolean
        Try
            If _Cache IsNot Nothing AndAlso _Cache.dtFiles IsNot Nothing AndAlso _Cache.dtFiles.Rows IsNot Nothing _
                AndAlso _Cache.dtFiles.Rows.Count > 0 Then
                For Each r As DataRow In _Cache.dtFiles.Rows
                    If CBool(r("Selected")) Then Return True
                Next
            End If
            Return (False)

        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Double-clicking reload and the rebuild menu item both rebuild the cache.
    ''' </summary>
    Private Sub btnReload_DoubleClick(sender As Object, e As EventArgs) Handles btnReload.DoubleClick
        ReCreateCache()
    End Sub

    Private Sub ListeNeuAufbauenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeNeuAufbauenToolStripMenuItem.Click

        ReCreateCache()

    End Sub

    ''' <summary>
    ''' Both payment handlers send an empty PostingData marked as Zahlung through DoActionToCurrent
    ''' and differ only in the action delegate.
    ''' </summary>
    Private Sub ÜbernehmenVorliegendeZahlungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Click

        If CurrentRow() Is Nothing Then Exit Sub
        Dim NewData As New PostingData()
        NewData.PostingType = DocServer.PostingEnums.PostingTypeEnum.Zahlung
        DoActionToCurrent(AddressOf Actions.VorliegendeBuchungenUebernehmen, NewData, False, True, False)

    End Sub

    Private Sub LöschenVorliegendeZahlungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenVorliegendeZahlungenToolStripMenuItem.Click

        If CurrentRow() Is Nothing Then Exit Sub
        Dim NewData As New PostingData()
        NewData.PostingType = DocServer.PostingEnums.PostingTypeEnum.Zahlung
        DoActionToCurrent(AddressOf Actions.VorliegendeBuchungenLoeschen, NewData, False, True, False)

    End Sub
#End If

    ''' <summary>
    ''' Like the payment variant, but with the posting type Forderungsänderung. The third argument
    ''' is left at its default and the trailing flags differ.
    ''' </summary>
    Private Sub ÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ÜbernehmenVorliegendeForderungenToolStripMenuItem.Click

        If CurrentRow() Is Nothing Then Exit Sub
        Dim NewData As New PostingData()
        NewData.PostingType = DocServer.PostingEnums.PostingTypeEnum.Forderungsänderung
        DoActionToCurrent(AddressOf Actions.VorliegendeBuchungenUebernehmen, NewData, , False, True, True)

    End Sub

    Private Sub LöschenVorliegendeForderungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LöschenVorliegendeForderungenToolStripMenuItem.Click

        If CurrentRow() Is Nothing Then Exit Sub
        Dim NewData As New PostingData()
        NewData.PostingType = DocServer.PostingEnums.PostingTypeEnum.Forderungsänderung
        DoActionToCurrent(AddressOf Actions.VorliegendeBuchungenLoeschen, NewData, , False, True, True)

    End Sub

    ''' <summary>
    ''' Collapses Panel2 of SplitContainer2 when value is False. DoEvents lets the layout repaint
    ''' before the caller continues.
    ''' </summary>
    Private Sub ShowZahlungenVerbuchen(ByVal value As Boolean)

        SplitContainer2.Panel2Collapsed = Not value
        My.Application.DoEvents()

    End Sub

    ''' <summary>
    ''' Undocks the sums panel and sends it behind the grid, but does not re-dock the grid or change
    ''' the menu item's check mark the way ShowSummen(False) and its menu item do.
    ''' </summary>
    Private Sub PictureBox4_Click(sender As Object, e As EventArgs) Handles picCloseSums.Click
        Panel1.Dock = DockStyle.None
        Panel1.SendToBack()
        dxGridControlFiles.Refresh()
    End Sub

    ''' <summary>
    ''' When showing sums, the grid is undocked and sized to fill SplitContainer2.Panel1 minus the
    ''' docked sums panel, then anchored on all sides so it keeps that gap on resize. When hiding,
    ''' the grid is docked Fill again.
    ''' </summary>
    Private Sub ShowSummen(ByVal value As Boolean)

        If value Then
            Panel1.Dock = DockStyle.Bottom
            Panel1.BringToFront()
            dxGridControlFiles.Dock = DockStyle.None
            dxGridControlFiles.Top = 0
            dxGridControlFiles.Left = 0
            dxGridControlFiles.Width = SplitContainer2.Panel1.Width
            ' With a 600 pixel high Panel1 and a 120 pixel sums panel, the grid becomes 480 pixels
            ' high.
            dxGridControlFiles.Height = SplitContainer2.Panel1.Height - Panel1.Height
            dxGridControlFiles.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom
            dxGridControlFiles.Refresh()
        Else
            Panel1.Dock = DockStyle.None
            Panel1.SendToBack()
            dxGridControlFiles.Dock = DockStyle.Fill
            dxGridControlFiles.Refresh()
        End If

    End Sub

    Private Sub Panel3_Paint(sender As Object, e As PaintEventArgs) Handles Panel3.Paint

    End Sub

    Private Sub dxGridViewFiles_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles dxGridViewFiles.FocusedRowChanged

        ' Focus on a row with no data row leaves _CurrentRow and the detail data unchanged.
        If Not dxGridViewFiles.GetFocusedDataRow Is Nothing Then
            _CurrentRow = dxGridViewFiles.GetFocusedDataRow
            SetDetailData()
        End If

    End Sub

    ''' <summary>
    ''' Builds a unique target name from a temp file. If a file of that name exists and cannot be
    ''' deleted, it appends a counter and tries again, giving up with an error box after more than
    ''' 100 failures.
    ''' </summary>
    Private Sub btnPDF_Click(sender As Object, e As EventArgs) Handles btnPDF.Click

        ' GetTempFileName creates an empty file. Deleting it keeps only the unique name, to which
        ' ".pdf" is then appended.
        Dim TempDatei As String = IO.Path.GetTempFileName
        IO.File.Delete(TempDatei)
        Dim ZielPfadDatei As String = TempDatei & ".pdf"
        ZielPfadDatei = Replace(ZielPfadDatei, ".367.", ".")

        Dim deleted As Boolean = False

        Dim Tries As Integer = 0
        Do While Not deleted

            If IO.File.Exists(ZielPfadDatei) Then

                Try
                    Kill(ZielPfadDatei)
                    deleted = True
                Catch ex As Exception
                    Tries += 1
                    ' A locked "tmpA1.tmp.pdf" leads to trying "tmpA1.tmp1.pdf", then
                    ' "tmpA1.tmp2.pdf", and so on.
                    ZielPfadDatei = TempDatei & Tries & ".pdf"
                    ZielPfadDatei = Replace(ZielPfadDatei, ".367.", ".")

                    If Tries > 100 Then
                        Toolbox.Messaging.ShowErrBox("Fehler beim Löschen der Datei " & vbNewLine & ZielPfadDatei & vbNewLine & "Möglicherweise ist die Datei bereits geöffnet. Bitte schließen Sie alle PDF-Dateien!", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                        Exit Sub
                    End If
                End Try

            Else
                deleted = True
            End If

        Loop

        ' Opens the exported file with its associated program; if that fails, only a message
        ' appears and the PDF stays on disk.
        dxGridViewFiles.ExportToPdf(ZielPfadDatei)
        Try
            Process.Start(ZielPfadDatei)
        Catch ex As Exception
            MsgBox("Die PDF-Datei der Liste konnte nicht geöffnet werden: " & vbCrLf & ZielPfadDatei & vbCrLf & ex.Message)
        End Try

    End Sub

    Private Sub GridView1_PrintInitialize(sender As Object, e As DevExpress.XtraGrid.Views.Base.PrintInitializeEventArgs) Handles dxGridViewFiles.PrintInitialize

        ' Prints in landscape with a margin of 60 on every side; both the integer margin
        ' properties and MarginsF get the same value.
        Dim pbs As DevExpress.XtraPrinting.PrintingSystemBase = e.PrintingSystem

        'Druckausrichtung setzen
        pbs.PageSettings.Landscape = True

        'Seitenränder
        Dim MarginsLR As Single = 60 'Seitenränder Left und Right
        Dim MarginsTB As Single = 60 'Seitenränder Top und Bottom
        pbs.PageSettings.LeftMargin = MarginsLR
        pbs.PageSettings.MarginsF.Left = MarginsLR
        pbs.PageSettings.RightMargin = MarginsLR
        pbs.PageSettings.MarginsF.Right = MarginsLR
        pbs.PageSettings.TopMargin = MarginsTB
        pbs.PageSettings.MarginsF.Top = MarginsTB
        pbs.PageSettings.BottomMargin = MarginsTB
        pbs.PageSettings.MarginsF.Bottom = MarginsTB

    End Sub

    Private Sub GridView1_BeforePrintRow(sender As Object, e As DevExpress.XtraGrid.Views.Printing.PrintRowEventArgs) Handles dxGridViewFiles.BeforePrintRow

    End Sub

    ''' <summary>
    ''' Each panel toggle applies the menu item's checked state right away and stores it in
    ''' My.Settings so the layout can be restored later.
    ''' </summary>
    Private Sub SummenpanelAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SummenpanelAnzeigenToolStripMenuItem.Click
        ShowSummen(SummenpanelAnzeigenToolStripMenuItem.Checked)
        My.Settings.FM_ShowSums = SummenpanelAnzeigenToolStripMenuItem.Checked
    End Sub

    Private Sub ShowVideoPanel(ByVal value As Boolean)
        SplitContainer3.Panel2Collapsed = Not value
    End Sub

    Private Sub VideosAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VideosAnzeigenToolStripMenuItem.Click
        ShowVideoPanel(VideosAnzeigenToolStripMenuItem.Checked)
        My.Settings.FM_ShowVideos = VideosAnzeigenToolStripMenuItem.Checked
    End Sub

    Private Sub ZahlungseingangVerbuchenAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Click
        ShowZahlungenVerbuchen(ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Checked)
        My.Settings.FM_ShowZahlungenVerbuchen = ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Checked
    End Sub

    ''' <summary>
    ''' Supplies a tooltip only for cells in the column whose field name is "spot", ignoring case
    ''' and spaces, and only when the row's SpotToolTip is not DBNull.
    ''' </summary>
    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo

        If e.Info Is Nothing AndAlso e.SelectedControl Is dxGridControlFiles Then

            Dim gridView As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(dxGridControlFiles.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim hi As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = gridView.CalcHitInfo(e.ControlMousePosition)

            If hi.InRowCell Then

                If hi.Column.FieldName.Trim.ToLower = "spot" Then

                    Dim DRV As DataRow = gridView.GetDataRow(hi.RowHandle)
                    If DRV Is Nothing Then Exit Sub

                    Try
                        If Not IsDBNull(DRV("SpotToolTip")) Then
                            Dim value As String = CStr(DRV("SpotToolTip"))
                            ' The id joins the row handle and the column, so moving to another
                            ' cell gives a new object and the tooltip updates.
                            Dim id As String = hi.RowHandle.ToString() + " - " + hi.Column.ToString()
                            e.Info = New DevExpress.Utils.ToolTipControlInfo(CObj(id), value)
                        End If
                    Catch ex As Exception
                    End Try

                End If

            End If

        End If

    End Sub

    Private Sub ucPanelNewPremium_BackColorChanged(sender As Object, e As EventArgs) Handles Me.BackColorChanged, SplitContainer1.BackColorChanged, SplitContainer3.BackColorChanged, SplitContainer2.BackColorChanged, Panel3.BackColorChanged, Panel5.BackColorChanged, Panel1.BackColorChanged

        Dim a As Integer = 0
        a = a + 1
    End Sub

    ''' <summary>
    ''' Prints the current file to a portrait PDF with no PostingData.
    ''' </summary>
    Private Sub DruckenPDFHochToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DruckenPDFHochToolStripMenuItem.Click
        DoActionToCurrent(AddressOf Actions.PrintToPDFPortrait, Nothing, , False, True, False)
    End Sub

    ''' <summary>
    ''' Applies the standard widths, checks only the standard view item, clears the other two items
    ''' and saves the choice.
    ''' </summary>
    Private Sub StandardbreitenSetzenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandardAnsichtToolStripMenuItem.Click
        SetStandardColumnSize()
        StandardAnsichtToolStripMenuItem.Checked = True
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False
        SpaltenbreitenSpeichernToolStripMenuItem.Checked = False
        SaveAutoWidthSettings()
    End Sub

    ''' <summary>
    ''' Saves both width flags. Failures while saving are ignored, so the menu state still holds for
    ''' this session.
    ''' </summary>
    Private Sub SaveAutoWidthSettings()
        Try
            My.Settings.FM_ColumnWidthUseSaved = GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked
            My.Settings.FM_ColumnWidthUseDefault = StandardAnsichtToolStripMenuItem.Checked
            My.Settings.Save()
        Catch ex As Exception
        End Try
    End Sub

    Private Sub SetStandardColumnSize()
        LoadFMColumns(True)
    End Sub

    Private Sub GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Click
        LoadFMColumns()
        StandardAnsichtToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = True
        SaveAutoWidthSettings()
    End Sub

    ''' <summary>
    ''' Picks the source string: the user's saved widths, FMColumnsStandard when Standard is set, or
    ''' the named entry from FMColumnsViews. An unknown view leaves data empty, so no width changes.
    ''' </summary>
    Private Sub LoadFMColumns(Optional Standard As Boolean = False, Optional View As String = "")
        Dim data As String = My.Settings.FMColumns
        If Standard Then data = My.Settings.FMColumnsStandard
        If View <> "" AndAlso Not FMColumnsViews().TryGetValue(View, data) Then data = ""
        ' Requires at least one ';'. Widths go to columns by position, up to whichever is shorter,
        ' the entries or the columns.
        If Not data.Trim = "" AndAlso data.Contains(";") Then
            Dim d() As String = Split(data, ";")
            If Not d Is Nothing AndAlso d.Count > 0 Then
                For i As Int32 = 0 To Math.Min(d.Count - 1, dxGridViewFiles.Columns.Count - 1)
                    ' Blank or non-numeric entries skip their column. "80;120;;60;" sets column 0
                    ' to 80, column 1 to 120, leaves column 2 alone and sets column 3 to 60; the
                    ' empty entry after the last ';' is ignored.
                    If Not d(i).Trim = "" AndAlso IsNumeric(d(i)) Then
                        dxGridViewFiles.Columns.Item(i).Width = CInt(d(i))
                    End If
                Next

            End If
        End If
    End Sub

    ''' <summary>
    ''' Saves the current widths as the user's set, then checks the item that restores saved widths.
    ''' </summary>
    Private Sub SpaltenbreitenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaltenbreitenSpeichernToolStripMenuItem.Click
        SaveFMColumns()
        StandardAnsichtToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = True
        SaveAutoWidthSettings()
    End Sub

    ''' <summary>
    ''' Both branches append the width followed by ';', so widths 80, 120 and 60 give "80;120;60;",
    ''' which LoadFMColumns reads back in the same order.
    ''' </summary>
    Private Sub SaveFMColumns(Optional Standard As Boolean = False, Optional View As String = "")
        Dim data As String = ""
        For i As Integer = 0 To dxGridViewFiles.Columns.Count - 1
            If i < dxGridViewFiles.Columns.Count - 1 Then
                data &= (dxGridViewFiles.Columns.Item(i).Width & ";")
            Else
                data &= (dxGridViewFiles.Columns.Item(i).Width & ";")
            End If
        Next
        ' For a named view, the entry is merged into the existing views and every view is written
        ' back as "key:widths" pairs joined by '|', for example "A:80;120;|B:90;60;".
        If View <> "" Then
            Dim views = FMColumnsViews()
            views(View) = data
            My.Settings.FMColumnsViews = String.Join("|", views.Select(Function(v) v.Key & ":" & v.Value))
        ElseIf Standard Then
            My.Settings.FMColumnsStandard = data
        Else
            My.Settings.FMColumns = data
        End If
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Sets the menu check marks from the settings, then applies saved widths when
    ''' FM_ColumnWidthUseSaved is set and standard widths otherwise.
    ''' </summary>
    Private Sub SetColumnWidth()
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = My.Settings.FM_ColumnWidthUseSaved
        StandardAnsichtToolStripMenuItem.Checked = My.Settings.FM_ColumnWidthUseDefault
        SetColumnWidth(My.Settings.FM_ColumnWidthUseSaved, My.Settings.FM_ColumnWidthUseDefault)
    End Sub

    Private Sub SetColumnWidth(ByVal SavedColumnWidth As Boolean, ByVal DefaultColumnWidth As Boolean)
        If SavedColumnWidth Then
            LoadFMColumns()
        Else
            SetStandardColumnSize()
        End If
    End Sub

    ''' <summary>
    ''' Stores the current widths as the standard set that SetStandardColumnSize later applies.
    ''' </summary>
    Private Sub SaveStandardColumnWidths()
        SaveFMColumns(True)
    End Sub

    Private Sub DateiImExplorerAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DateiImExplorerAnzeigenToolStripMenuItem.Click
        If dxGridViewFiles.GetFocusedDataRow() Is Nothing Then Return
        Dim Datei As String = CurrentRowFilename(dxGridViewFiles.GetFocusedDataRow())
        If IsDBNull(Datei) OrElse Datei.Trim = "" Then Exit Sub

        ' If the file exists, Explorer opens with it selected. Otherwise the cache list is
        ' refreshed down to FM_MaxSubDirs subdirectories before the not-found message appears.
        If IO.File.Exists(Datei) Then
            Toolbox.Tools.OpenExplorerSearchFile(Datei)
        Else
            If _Cache IsNot Nothing Then
                _Cache.RefreshList(My.Settings.FM_MaxSubDirs)
            End If
            MsgBox("Datei nicht gefunden!")
            Exit Sub
        End If
    End Sub

#End Region

End Class
