' Loads the new-premium file list into a DevExpress grid and keeps the panel around it in line
' with the user settings. ShowList rebuilds the file cache from the default folder on every call,
' but binds the grid and sets row colours only on the first load. It then sets the filter, sums,
' detail data, side panels and column widths. ShowPanels applies the settings to the panels and
' menu checks, and the buttons and links hand off to the application object or open an external
' download page.
Imports System.Data.SqlClient
Imports System.IO
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraGrid.Views.Grid
Imports GARDALOR.FA367.Common
Imports GARDALOR.FA367.FManager

Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl


#Region "private declarations"

#End Region

#Region "properties"

#End Region

#Region "private methods"

    Private Sub CreateColumns()
        Dim clmnSelectedToClipboard As GridColumn

        With Me.dxGridViewFiles
            ' The new column is bound by field name to "Selected", so it shows that column of
            ' whatever data source the grid gets.
            clmnSelectedToClipboard = .Columns.Add()
            clmnSelectedToClipboard.FieldName = "Selected"

        End With
    End Sub

    Public Sub ShowList()
        ' Static keeps this flag across calls on the same control, so the first-run work below
        ' happens once.
        Static _isFirstRun As Boolean = True
        Dim _initialLoad As Boolean

        Dim _DefaultFolder As String
        Dim _MaxSubDirs As Integer


        ' Checked before the cache is replaced, so only the very first call sees no cache and does
        ' the grid binding and styling.
        _initialLoad = _Cache Is Nothing

        _DefaultFolder = My.Application.DefaultFolder
        Me.lblFolder.Text = _DefaultFolder
        ' The subdirectory limit comes from settings and is passed to the cache with the folder,
        ' so a change in the setting takes effect on the next ShowList.
        _MaxSubDirs = My.Settings.FM_MaxSubDirs

        _Cache = Cache.Create(_DefaultFolder, _MaxSubDirs)

        If _initialLoad Then
            Try
                Me.dxGridControlFiles.DataSource = _Cache.dtFiles
                dxGridControlFiles.RefreshDataSource()
                ' Lets pending UI messages run so the grid has drawn its columns before their
                ' visibility is set.
                My.Application.DoEvents()
                SetColumnsVisible()
            Catch ex As Exception

            End Try

            dxGridViewFiles.Appearance.OddRow.BackColor = Color.WhiteSmoke
            dxGridViewFiles.Appearance.OddRow.ForeColor = Color.Navy
            dxGridViewFiles.Appearance.EvenRow.BackColor = Color.White
            dxGridViewFiles.Appearance.EvenRow.ForeColor = Color.FromArgb(10, 10, 10)
        End If
        If dxGridViewFiles.RowCount > 0 Then
            lblOpen.Visible = True '' gibt nur Sinn, wenn mindestens 1 x vorhanden ist
        Else
            lblOpen.Visible = False
        End If

        '' Filter auf Auswahl vom Vortag (Index=0) setzen -> löst Filterung aus!
        Me.cboFilter.SelectedIndex = 0


        DoSum()
        SetDetailData()

        My.Application.DoEvents()
        ShowPanels()

        Try
            If _isFirstRun Then
                '' Standardspaltenbreiten nur im ersten Durchgang setzen
                '' hier => vor dem Laden der gespeicherten Breiten
                _isFirstRun = False
                '' Standard-Spaltenbreiten: First run
                SaveStandardColumnWidths()
            End If
        Catch ex As Exception

        End Try
        Try
            SetColumnWidth()
        Catch ex As Exception

        End Try

    End Sub

#Region "Set Column visibility"

    Private Sub ShowPanels()
        '' Enable information panel
        My.Settings.FM_ShowZahlungenVerbuchen = True

        ' The payment panel setting is forced to true just above, so that panel is always shown.
        ShowSummen(My.Settings.FM_ShowSums)

        ShowVideoPanel(My.Settings.FM_ShowVideos)


        ShowZahlungenVerbuchen(My.Settings.FM_ShowZahlungenVerbuchen)

        ' Set only while the menu checks are copied from the settings, then reset.
        _initializing = True
        Me.SummenpanelAnzeigenToolStripMenuItem.Checked = My.Settings.FM_ShowSums
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Checked = My.Settings.FM_ShowZahlungenVerbuchen
        Me.VideosAnzeigenToolStripMenuItem.Checked = My.Settings.FM_ShowVideos
        Me.Refresh()
        _initializing = False

    End Sub

#End Region
#End Region


#Region "Hyperlink"

    Private Sub btnNew_Click(sender As System.Object, e As System.EventArgs) Handles btnNew.Click
        My.Application.FaApplication.FileNew()


    End Sub


    Private Sub btnOpen_Click(sender As System.Object, e As System.EventArgs) Handles btnOpen.Click

        ' The Open mode is passed, not the merge mode of the same enum.
        My.Application.FaApplication.FileOpenDialog(FaApplication.openMergeEnum.Open)

    End Sub


    Private Sub LinkLabel2_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        '' VOX-Info
        Dim _Adress As String

        _Adress = "http://video-portal.example/downloads/index.php?file=24"
        ' With the checkbox ticked the page opens in Internet Explorer, otherwise Process.Start
        ' hands the address to the system's default handler.
        If Me.chkIE.Checked = True Then
            Process.Start("IEXPLORE.EXE", _Adress)
        Else
            Process.Start(_Adress)
        End If

    End Sub


    Private Sub LinkLabel1_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        '' Handy-Audio-Info
        Dim _Adress As String

        _Adress = "http://video-portal.example/downloads/index.php?file=21"
        If Me.chkIE.Checked = True Then
            Process.Start("IEXPLORE.EXE", _Adress)
        Else
            Process.Start(_Adress)
        End If

    End Sub

#End Region

#Region "private methods"

    Private Sub RefreshDataGridView()
        ' Off the UI thread the method re-runs itself through Invoke on the control's thread,
        ' where the else branch sets the column visibility.
        If dxGridControlFiles.InvokeRequired Then
            Dim d As New RefreshDGVCallback(AddressOf RefreshDataGridView)
            Me.Invoke(d)
        Else
            SetColumnsVisible()
        End If
    End Sub

    Private Sub SetSummaries()

    End Sub

#End Region


End Class
