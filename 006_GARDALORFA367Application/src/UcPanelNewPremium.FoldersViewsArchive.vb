Imports System.ComponentModel
Imports System.IO
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

#Region "Panel"

    ''' <summary>
    ''' The panel has its real size only once it is shown (frmMain shows it after ShowList), so
    ''' the sums panel is laid out again then; the menu check follows its setting. A table the
    ''' cache swapped in before then found no handle to rebind the grid through
    ''' (_Cache_DataTableUpdated), so the grid takes the cache's table of now.
    ''' </summary>
    Private Sub UcPanelNewPremium_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowSummen(My.Settings.FM_ShowSums)
        BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Checked = My.Settings.FMColumnsAskOnChange
        dtpSimulationDate.Value = Today
        DoFilter()
    End Sub

    Private Sub picCloseZahlung_Click(sender As Object, e As EventArgs) Handles picCloseZahlung.Click
        ShowZahlungenVerbuchen(False)
        ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Checked = False
        My.Settings.FM_ShowZahlungenVerbuchen = False
    End Sub

    Private _buttonAreaHeight As Integer

    ''' <summary>
    ''' A double click on the splitter below the buttons folds the button area to its smallest
    ''' height, a second one opens it again.
    ''' </summary>
    Private Sub SplitContainer1_DoubleClick(sender As Object, e As EventArgs) Handles SplitContainer1.DoubleClick
        With SplitContainer1
            If .SplitterDistance > .Panel1MinSize Then
                _buttonAreaHeight = .SplitterDistance
                .SplitterDistance = .Panel1MinSize
            ElseIf _buttonAreaHeight > 0 Then
                .SplitterDistance = _buttonAreaHeight
            End If
        End With
    End Sub

    ''' <summary>
    ''' A grip in the middle of the splitter shows that the button area can be folded.
    ''' </summary>
    Private Sub SplitContainer1_Paint(sender As Object, e As PaintEventArgs) Handles SplitContainer1.Paint
        Dim r As Rectangle = SplitContainer1.SplitterRectangle
        Dim y As Integer = r.Top + r.Height \ 2
        e.Graphics.DrawLine(Pens.DimGray, r.Left + r.Width \ 2 - 20, y, r.Left + r.Width \ 2 + 20, y)
    End Sub

    ''' <summary>
    ''' Marked rows get a coloured background, so the marks set by hand or by a batch run are seen
    ''' at a glance.
    ''' </summary>
    Private Sub dxGridViewFiles_RowStyle(sender As Object, e As RowStyleEventArgs) Handles dxGridViewFiles.RowStyle
        Dim DR As DataRow = dxGridViewFiles.GetDataRow(e.RowHandle)
        If DR IsNot Nothing AndAlso GetSelectedFromDRV(DR) Then e.Appearance.BackColor = Color.LightGoldenrodYellow
    End Sub

    ''' <summary>
    ''' The cache fills a new table when it has read the files in the background; the grid then
    ''' shows that one, with the filter and sums as set.
    ''' </summary>
    Private Sub _Cache_DataTableUpdated() Handles _Cache.DataTableUpdated
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf DoFilter))
    End Sub

#End Region

#Region "Folders"

    Private Sub AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem.Click, Label21.DoubleClick
        Toolbox.Tools.OpenExplorerInFolder(My.Application.DefaultFolder)
    End Sub

    Private Sub AktuellenImportOrdnerÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuellenImportOrdnerÖffnenToolStripMenuItem.Click
        Toolbox.Tools.OpenExplorerInFolder(My.Application.ImportFolder)
    End Sub

    Private Sub VorlagenVerzeichnisÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorlagenVerzeichnisÖffnenToolStripMenuItem.Click
        Toolbox.Tools.OpenExplorerInFolder(My.Application.MahnvorlagenFolder)
    End Sub

    Private Sub AnderesStammverzeichnisAuswählenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnderesStammverzeichnisAuswählenToolStripMenuItem.Click, btnFolder.Click
        Using dlg As New FolderBrowserDialog With {.Description = "Hauptverzeichnis der Forderungsaufstellungen auswählen", .SelectedPath = My.Application.DefaultFolder}
            If dlg.ShowDialog() = DialogResult.OK Then ChangeRootFolder(dlg.SelectedPath)
        End Using
    End Sub

    ''' <summary>
    ''' The root folders used last, newest first, at most nine.
    ''' </summary>
    Private Function FolderMRU() As List(Of String)
        Return My.Settings.FM_FolderMRU.Split("|"c).Where(Function(f) f <> "").Take(9).ToList()
    End Function

    ''' <summary>
    ''' The list shows the statements of another root folder; it and the folder left go first in
    ''' the folder MRU.
    ''' </summary>
    Private Sub ChangeRootFolder(folder As String)
        If Not Directory.Exists(folder) Then
            MsgBox("Verzeichnis nicht gefunden: " & folder)
            Return
        End If
        Dim previous As String = My.Application.DefaultFolder
        Dim mru As List(Of String) = FolderMRU()
        mru.RemoveAll(Function(f) String.Equals(f, folder, StringComparison.OrdinalIgnoreCase) OrElse String.Equals(f, previous, StringComparison.OrdinalIgnoreCase))
        mru.InsertRange(0, {folder, previous}.Distinct(StringComparer.OrdinalIgnoreCase))
        My.Settings.FM_FolderMRU = String.Join("|", mru.Take(9))
        My.Settings.DocumentFolder = folder
        SettingsHelper.SafeSave(My.Settings)
        CheckCache(folder)
    End Sub

    Private Sub cmsFolders_Opening(sender As Object, e As CancelEventArgs) Handles cmsFolders.Opening
        Dim mru As List(Of String) = FolderMRU()
        Dim items() As ToolStripMenuItem = {Folder_MRU1ToolStripMenuItem, Folder_MRU2ToolStripMenuItem, Folder_MRU3ToolStripMenuItem, Folder_MRU4ToolStripMenuItem, Folder_MRU5ToolStripMenuItem, Folder_MRU6ToolStripMenuItem, Folder_MRU7ToolStripMenuItem, Folder_MRU8ToolStripMenuItem, Folder_MRU9ToolStripMenuItem}
        For i As Integer = 0 To items.Length - 1
            items(i).Visible = i < mru.Count
            If i < mru.Count Then
                items(i).Text = mru(i)
                items(i).Tag = mru(i)
                items(i).Checked = String.Equals(mru(i), My.Application.DefaultFolder, StringComparison.OrdinalIgnoreCase)
            End If
        Next
        ZuletztVerwendeteVerzeichnisseToolStripMenuItem.Enabled = mru.Count > 0
        ListeLöschenToolStripMenuItem.Enabled = mru.Count > 0
    End Sub

    Private Sub Folder_MRU1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Folder_MRU1ToolStripMenuItem.Click, Folder_MRU2ToolStripMenuItem.Click, Folder_MRU3ToolStripMenuItem.Click, Folder_MRU4ToolStripMenuItem.Click, Folder_MRU5ToolStripMenuItem.Click, Folder_MRU6ToolStripMenuItem.Click, Folder_MRU7ToolStripMenuItem.Click, Folder_MRU8ToolStripMenuItem.Click, Folder_MRU9ToolStripMenuItem.Click
        ChangeRootFolder(CStr(DirectCast(sender, ToolStripMenuItem).Tag))
    End Sub

    Private Sub ListeLöschenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ListeLöschenToolStripMenuItem.Click
        My.Settings.FM_FolderMRU = ""
        SettingsHelper.SafeSave(My.Settings)
    End Sub

#End Region

#Region "Views"

    ''' <summary>
    ''' The saved views by letter, from the setting "A:24;70;180;|B:...".
    ''' </summary>
    Private Function FMColumnsViews() As Dictionary(Of String, String)
        Dim views As New Dictionary(Of String, String)
        For Each v As String In My.Settings.FMColumnsViews.Split("|"c).Where(Function(x) x.Contains(":"))
            views(v.Substring(0, v.IndexOf(":"c))) = v.Substring(v.IndexOf(":"c) + 1)
        Next
        Return views
    End Function

    Private Sub AnsichtAToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles AnsichtAToolStripMenuItem1.Click, AnsichtBToolStripMenuItem1.Click, AnsichtCToolStripMenuItem1.Click, AnsichtDToolStripMenuItem1.Click
        LoadFMColumns(False, CStr(DirectCast(sender, ToolStripMenuItem).Tag))
        dxGridViewFiles.RefreshData()
    End Sub

#End Region

#Region "Resubmission (WVL)"

    Private Sub btnWvlSetzen_Click(sender As Object, e As EventArgs) Handles btnWvlSetzen.Click
        ShowWvl(SetWvlToCurrent(dtpWVL.Value.Date))
    End Sub

    ''' <summary>
    ''' The buttons' Tag holds the days, "7" or "-7".
    ''' </summary>
    Private Sub btnAdd7_Click(sender As Object, e As EventArgs) Handles btnAdd7.Click, btnMinus7.Click
        ShowWvl(SetWvlToCurrent(Nothing, True, CInt(DirectCast(sender, Control).Tag)))
    End Sub

    Private Sub btnWvlRemove_Click(sender As Object, e As EventArgs) Handles btnWvlRemove.Click
        ShowWvl(SetWvlToCurrent(Nothing))
    End Sub

    Private Sub ShowWvl(wvl As Date?)
        If wvl.HasValue Then dtpWVL.Value = wvl.Value
        dxGridViewFiles.RefreshData()
    End Sub

    ''' <summary>
    ''' While the date box has the focus, Enter sets the date.
    ''' </summary>
    Private Sub dtpWVL_GotFocus(sender As Object, e As EventArgs) Handles dtpWVL.GotFocus, dtpWVL.LostFocus
        Dim f As Form = FindForm()
        If f IsNot Nothing Then f.AcceptButton = If(dtpWVL.Focused, btnWvlSetzen, Nothing)
    End Sub

#End Region

#Region "Simulation date"

    Private Sub btnSimulateDate_Click(sender As Object, e As EventArgs) Handles btnSimulateDate.Click
        If toggleSimulateDate.IsOn Then
            SimulateDate()
        Else
            toggleSimulateDate.IsOn = True
        End If
    End Sub

    Private Sub toggleSimulateDate_Toggled(sender As Object, e As EventArgs) Handles toggleSimulateDate.Toggled
        SimulateDate()
    End Sub

    ''' <summary>
    ''' With the toggle on, the list's balances are computed up to the chosen date; off, as of now.
    ''' </summary>
    Private Sub SimulateDate()
        lblSimulationOnOff.Text = If(toggleSimulateDate.IsOn, "ON", "OFF")
        If _Cache Is Nothing Then Return
        _Cache.SetSimulationDate(If(toggleSimulateDate.IsOn, dtpSimulationDate.Value.Date, CType(Nothing, Date?)))
    End Sub

#End Region

#Region "Archive"

    ''' <summary>
    ''' Moves the statement into the archive folder, which the list does not read, and takes its
    ''' row off the list.
    ''' </summary>
    Private Sub ArchiveFA(DR As DataRow)
        Dim filename As String = Cache.GetDateinameFromDRV(DR)
        Try
            File.Move(filename, Toolbox.Tools.getNextFileName(Path.Combine(My.Application.ArchiveFolder, CStr(DR("Dateiname")) & ".367")))
        Catch ex As Exception
            ShowError("Fehler beim Verschieben der Datei " & filename & " ins Archiv", "Forderungsmanager", ex, "")
            Return
        End Try
        RemoveCacheAndDataRowEntry(filename)
    End Sub

    Private Sub ArchivierenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ArchivierenToolStripMenuItem.Click
        Dim DR As DataRow = dxGridViewFiles.GetFocusedDataRow()
        If DR IsNot Nothing Then ArchiveFA(DR)
        DoSum()
    End Sub

    Private Sub AlleMarkiertenInsArchivVerschiebenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AlleMarkiertenInsArchivVerschiebenToolStripMenuItem.Click
        Dim rows As List(Of DataRow) = GetVisibleRows(True)
        If rows.Count = 0 Then
            MsgBox("Es sind keine sichtbaren Datensätze markiert. Bitte markieren Sie zunächst die Forderungsaufstellungen, die ins Archiv sollen.")
            Return
        End If
        If MsgBox($"Sollen die {rows.Count} markierten Forderungsaufstellungen ins Archiv verschoben werden?", MsgBoxStyle.YesNo) <> MsgBoxResult.Yes Then Return
        For Each DR As DataRow In rows
            ArchiveFA(DR)
        Next
        DoSum()
    End Sub

    Private Sub AktuellesArchivÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuellesArchivÖffnenToolStripMenuItem.Click, btnOpenArchiveFolder.Click, ArchiveAnzeigenToolStripMenuItem.Click
        Toolbox.Tools.OpenExplorerInFolder(My.Application.ArchiveFolder)
    End Sub

#End Region

#Region "Actions on all visible or marked"

    Private Sub VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem.Click
        If MsgBox("Sollen jetzt alle vorliegenden Forderungen aller sichtbaren Forderungsaufstellungen übernommen werden?", vbOKCancel) <> MsgBoxResult.Ok Then Return
        Dim posting As New PostingData With {.PostingType = DocServer.PostingEnums.PostingTypeEnum.Forderungsänderung}
        AddHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        Try
            DoActionToAllVisible(AddressOf Actions.VorliegendeBuchungenUebernehmen, posting, False, , True)
        Finally
            RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        End Try
        DoSum()
    End Sub

    Private Sub MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem.Click
        ShowPrereleaseInfo(AddressOf Actions.MahnschreibenErstellen, True)
    End Sub

    ''' <summary>
    ''' "Vorlage öffnen" offers the templates of the templates folder; a letter needs a file.
    ''' </summary>
    Private Sub cmsMahnschreiben_Opening(sender As Object, e As CancelEventArgs) Handles cmsMahnschreiben.Opening
        MahnschreibenErstellenToolStripMenuItem1.Enabled = dxGridViewFiles.GetFocusedDataRow() IsNot Nothing
        VorlageÖffnenToolStripMenuItem.DropDownItems.Clear()
        For Each vorlage As String In Directory.GetFiles(My.Application.MahnvorlagenFolder).Where(Function(f) {".doc", ".docx", ".dot", ".dotx"}.Contains(Path.GetExtension(f).ToLower))
            VorlageÖffnenToolStripMenuItem.DropDownItems.Add(Path.GetFileName(vorlage), Nothing, Sub() Toolbox.Tools.OpenFile(vorlage))
        Next
        VorlageÖffnenToolStripMenuItem.Enabled = VorlageÖffnenToolStripMenuItem.DropDownItems.Count > 0
    End Sub

    Private Sub btnZahlungenImport_Click(sender As Object, e As EventArgs) Handles btnZahlungenImport.Click, ZahlungenImportierenToolStripMenuItem.Click
        Using frm As New frmZahlungsImportPre
            frm.ShowDialog()
        End Using
        ' The booked files are read again in the background; the list then shows their balances.
        If _Cache IsNot Nothing Then _Cache.RefreshList()
    End Sub

#End Region

End Class
