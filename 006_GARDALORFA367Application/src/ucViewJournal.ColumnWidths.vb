' Handles the journal grid's column widths and a few toolbar events. Four menu items offer
' mutually exclusive width choices: auto-size without headers, auto-size with headers, standard
' widths, or saved widths. Each click handler applies its choice, checks only its own item and
' then calls SaveAutoWidthSettings, which stores the checked item's position.
' ApplyColumnWidthSetting reads that position back after the columns are rebuilt. Saved widths
' travel separately as a semicolon-separated string, written by SaveJournalColumns and read by
' LoadJournalColumns.
Imports DevExpress.Office.Utils
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors
Imports DevExpress.XtraPrinting.Native
Imports DevExpress.XtraRichEdit.Model
Imports GARDALOR.FA367.Application.Controls
Imports GARDALOR.FA367.Application.ucSymbolEdit
Imports GARDALOR.FA367.DocServer
Imports DevExpress.Spreadsheet

Partial Public Class ucViewJournal
    Inherits System.Windows.Forms.UserControl
    Implements Interfaces.IucViewWithGrid

    ''' <summary>
    ''' Event handler signatures for the edit events; the first three all carry the same
    ''' EditBuchungEventArg.
    ''' </summary>
    Public Delegate Sub SavedBuchungEventHandler(sender As Object, e As ucEditBuchung.EditBuchungEventArg)
    Public Delegate Sub EditStartedEventHandler(sender As Object, e As ucEditBuchung.EditBuchungEventArg)
    Public Delegate Sub EditFinishedEventHandler(sender As Object, e As ucEditBuchung.EditBuchungEventArg)
    Public Delegate Sub EditModeChangedEventHandler(EditMode As Interfaces.EditMode)

    Private Sub btnKosten_Click(sender As Object, e As EventArgs) Handles btnKosten.Click
        ' Starts a new posting of the type unverzinslicheKosten; SimpleButton4 below does the same
        ' with festgesetzteKosten.
        NewBuchung(DocServer.PostingEnums.PostingTypeEnum.unverzinslicheKosten, "")
    End Sub

    Private Sub SimpleButton4_Click(sender As Object, e As EventArgs) Handles SimpleButton4.Click
        NewBuchung(DocServer.PostingEnums.PostingTypeEnum.festgesetzteKosten, "")
    End Sub

    Private Sub SimpleButton4_VisibleChanged(sender As Object, e As EventArgs) Handles SimpleButton4.VisibleChanged

    End Sub

    Private Sub _Application_OnDocNewFinished() Handles _application.OnDocNewFinished
        ' Puts the grid in front of any overlapping controls and repaints it once a new document
        ' has been created.
        DataGridView367.BringToFront()
        DataGridView367.Refresh()
    End Sub

    Private Sub Label5_Click(sender As Object, e As EventArgs) Handles Label5.ForeColorChanged

    End Sub

    ''' <summary>
    ''' Spaltenbreiten speichern
    ''' </summary>
    Private Sub AktuelleSpaltenbreitenSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Click
        ' Captures the widths as currently displayed, so widths produced by an auto-size mode are
        ' saved as fixed numbers.
        SaveJournalColumns()
        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = False
        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = False
        StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = True

        SaveAutoWidthSettings()
    End Sub

    Private Sub SaveJournalColumns()
        ' Every width is followed by ";", so three columns of 70, 130 and 200 give "70;130;200;".
        ' An empty grid stores an empty string.
        Dim value As String = ""
        If DataGridView367.ColumnCount > 0 Then
            For i As Integer = 0 To DataGridView367.ColumnCount - 1
                If i < DataGridView367.ColumnCount - 1 Then
                    value &= CType(DataGridView367.Columns(i).Width, String) & ";"
                Else
                    value &= CType(DataGridView367.Columns(i).Width, String) & ";"
                End If
            Next
        End If
        My.Settings.JournalColumns = value

        Toolbox.SettingsHelper.SafeSave(My.Settings)
    End Sub

    Private Sub LoadJournalColumns()
        ' The stored string must contain ";" to be used; SaveJournalColumns always writes one
        ' after each width.
        If My.Settings.JournalColumns.Trim <> "" Then
            If My.Settings.JournalColumns.Contains(";") Then
                Dim s() = Split(My.Settings.JournalColumns, ";")
                If s IsNot Nothing Then
                    If s.Count > 0 Then
                        ' Bounded by both counts, so a stored list longer or shorter than the
                        ' current columns does not index past either; five stored widths and three
                        ' columns read indices 0 to 2. The empty piece after the trailing ";"
                        ' fails the Trim check and is skipped.
                        For i As Integer = 0 To Math.Min(s.Count - 1, DataGridView367.ColumnCount - 1)
                            If s(i).Trim <> "" Then
                                If IsNumeric(s(i)) Then
                                    ' Auto-sizing is switched off first, because an auto-size mode
                                    ' would otherwise recompute the width just assigned.
                                    ' Non-numeric pieces leave that column as it was.
                                    DataGridView367.Columns(i).AutoSizeMode = DataGridViewAutoSizeColumnMode.None
                                    DataGridView367.Columns(i).Width = CInt(s(i))
                                End If
                            End If
                        Next
                        ' Only the two auto-size items are unchecked here; callers set the
                        ' standard and saved items themselves.
                        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = False
                        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = False
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Click
        LoadJournalColumns()
        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = False
        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = False
        StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = True

        SaveAutoWidthSettings()
    End Sub

    Private Sub StandardSpaltenbreitenWiederherstellenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Click
        SetStandardColumnSize(DataGridView367, False)
        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = False
        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = False
        StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = True
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False

        SaveAutoWidthSettings()
    End Sub

    Private Sub Label5_Click_1(sender As Object, e As EventArgs) Handles Label5.Click

        ' Shows the sizes of the control and of the grid in a message box.
        MsgBox("Me: " & vbCrLf & "W: " & Me.Width.ToString & vbCrLf & "H: " & Me.Height.ToString & vbCrLf & "DGV:" & vbCrLf & "W: " & DataGridView367.Width & vbCrLf & "H: " & DataGridView367.Height)
    End Sub

    Private Sub btnAddDocument_Click(sender As Object, e As EventArgs) Handles btnAddDocument.Click

    End Sub

    Private Sub btnRemoveDocument_Click(sender As Object, e As EventArgs) Handles btnRemoveDocument.Click

    End Sub

    Private Sub btnAnwaltGerichtKosten_DoubleClick(sender As Object, e As EventArgs) Handles btnAnwaltGerichtKosten.DoubleClick

    End Sub

    ''' <summary>
    ''' The four width choices in the order their position is stored in
    ''' My.Settings.JournalColumnWidthMode.
    ''' </summary>
    Private Function ColumnWidthMenuItems() As ToolStripMenuItem()
        ' The array position is the stored value, and ApplyColumnWidthSetting's Select Case uses
        ' the same numbering (0 without headers, 1 with headers, 2 standard, 3 saved). Reordering
        ' this array changes what existing stored values mean.
        Return New ToolStripMenuItem() {SpaltenbreitenAutomatischAnpassenToolStripMenuItem, SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem, StandardSpaltenbreitenWiederherstellenToolStripMenuItem, GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem}
    End Function

    ''' <summary>
    ''' Stores which width choice is checked, so the next start uses it again.
    ''' </summary>
    Private Sub SaveAutoWidthSettings()
        ' FindIndex yields -1 when no item is checked; that value is stored and later treated as
        ' standard widths.
        My.Settings.JournalColumnWidthMode = Array.FindIndex(ColumnWidthMenuItems, Function(item) item.Checked)
        Toolbox.SettingsHelper.SafeSave(My.Settings)
    End Sub

    ''' <summary>
    ''' Applies the stored width choice to freshly built columns, which start at standard widths.
    ''' </summary>
    Private Sub ApplyColumnWidthSetting()
        Dim mode As Integer = My.Settings.JournalColumnWidthMode
        ' Standard widths need no action, since the columns already have them. Any value other
        ' than 0, 1 or 3, including -1, falls to Case Else and is normalised to 2.
        Select Case mode
            Case 0
                SetColumnAutoSizeMode(DataGridViewAutoSizeColumnMode.AllCellsExceptHeader)
            Case 1
                SetColumnAutoSizeMode(DataGridViewAutoSizeColumnMode.AllCells)
            Case 3
                ' If no saved widths exist, the columns stay at standard widths, but the saved
                ' item is still the one checked below.
                LoadJournalColumns()
            Case Else
                mode = 2
        End Select
        Dim items = ColumnWidthMenuItems()
        ' Checks exactly the item at position mode and clears the others, so the menu matches what
        ' was applied.
        For i As Integer = 0 To items.Length - 1
            items(i).Checked = (i = mode)
        Next
    End Sub

    ''' <summary>
    ''' The widths the columns get when built. Shortened is passed on by callers and does not
    ''' change the widths.
    ''' </summary>
    Private Sub SetStandardColumnSize(ByVal dGridView As DataGridView, ByVal Shortened As Boolean)
        Dim widths As New Dictionary(Of String, Integer) From {
            {"Datum", 70}, {"BT", 130}, {"Bezeichnung", 200}, {"Verzinsung", 70}, {"Zinssatz", 70},
            {"Verrechnung", 130}, {"ForderungZahlung", 90}, {"Kosten", 90}, {"Rest", 90}}
        For Each col As DataGridViewColumn In dGridView.Columns
            ' Every column loses auto-sizing; columns whose Name is not in the table keep their
            ' current width.
            col.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
            If widths.ContainsKey(col.Name) Then col.Width = widths(col.Name)
        Next
    End Sub

    Private Sub SetColumnAutoSizeMode(ByVal mode As DataGridViewAutoSizeColumnMode)
        For Each col As DataGridViewColumn In DataGridView367.Columns
            col.AutoSizeMode = mode
        Next
    End Sub

    Private Sub SpaltenbreitenAutomatischAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Click
        SetColumnAutoSizeMode(DataGridViewAutoSizeColumnMode.AllCellsExceptHeader)
        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = True
        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = False
        StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False

        SaveAutoWidthSettings()
    End Sub

    Private Sub SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Click
        SetColumnAutoSizeMode(DataGridViewAutoSizeColumnMode.AllCells)
        SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Checked = False
        SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Checked = True
        StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False
        GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Checked = False

        SaveAutoWidthSettings()
    End Sub
End Class

