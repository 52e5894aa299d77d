' Shows the active document's file links in a grid, a second tab listing files found in a folder
' on disk, and a PDF preview of the link under the cursor. Initialize or DoBindings binds the grid
' to the session's active document and caches its head data, whose AktePfadChanged event re-checks
' whether the folder tab may be used. Selecting the folder tab fills it from disk, and a change of
' the current grid row refreshes the preview when the preview tab is showing. Double-click and
' context menu entries open or remove links. Many steps catch and discard exceptions, so a failed
' step leaves the previous UI state in place.
Imports System.IO
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.Toolbox

Public Class ucViewDocuments
    Implements Interfaces.IucViewWithGrid
    Private WithEvents _application As FaApplication
    Private WithEvents _Document As Document
    ''' <summary>
    ''' Declared WithEvents so that assigning a new head moves the AktePfadChanged subscription to
    ''' that head.
    ''' </summary>
    Private WithEvents _Kopfdaten As Kopfdaten
    Private _Session As Session
    Private WithEvents _EdtBuch As ucEditBuchung
    Private WithEvents _Journal As Journal(Of JournalPosting)
    ''' <summary>
    ''' Files found by the most recent LoadFolderDocs call; rebuilt from scratch on each call.
    ''' </summary>
    Private _lofi As List(Of FileInfo)
    Private _ColumnsGenerated As Boolean = False

    ''' <summary>
    ''' Caches the application and session, then binds the grid only when the session has an active
    ''' document.
    ''' </summary>
    Friend Sub Initialize(ByVal Application As FaApplication)
        _application = Application
        _Session = Application.Session

        If Application.Session.ActiveDocument IsNot Nothing Then
            If Application.Session.ActiveDocument.Head IsNot Nothing Then
                _Kopfdaten = Application.Session.ActiveDocument.Head
            End If
        End If

        Try
            SplitContainerControl1.Width = Me.Width

            ' Puts the splitter in the middle; CInt rounds half to even, so a width of 801 gives
            ' 400.5 and a position of 400.
            SplitContainerControl1.SplitterPosition = CInt(SplitContainerControl1.Width / 2)


            If _Session.ActiveDocument IsNot Nothing Then
                DocumentLinkBindingSource.DataSource = _Session.ActiveDocument.DocumentLinks.items
                GridControlDocuments.Visible = True
                GridControlDocuments.BringToFront()
            End If

        Catch ex As Exception

        End Try

        ' Kept in its own Try so the height is still set even when the block above throws.
        Try
            SplitContainerControl1.Height = Me.Height
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Reads the session again from My.Application instead of relying on the one cached by
    ''' Initialize, then rebinds.
    ''' </summary>
    Friend Sub DoBindings()
        _Session = My.Application.Session

        Try
            If _Session.ActiveDocument IsNot Nothing Then
                If _Session.ActiveDocument.Head IsNot Nothing Then _Kopfdaten = _Session.ActiveDocument.Head
                DocumentLinkBindingSource.DataSource = _Session.ActiveDocument.DocumentLinks.items
                GridControlDocuments.Visible = True
                GridControlDocuments.BringToFront()
            End If
        Catch ex As Exception

        End Try

        ' Runs even when the binding block failed, so the folder tab state always gets
        ' re-evaluated.
        ShowDocTabPages()
    End Sub

    ''' <summary>
    ''' Enables the folder tab only when the head names a folder that exists. If the active document
    ''' or its head is Nothing, the exception is swallowed and the tab keeps its current state.
    ''' </summary>
    Private Sub ShowDocTabPages()
        Try
            If _Session.ActiveDocument.Head.AktePfad <> "" AndAlso Directory.Exists(_Session.ActiveDocument.Head.AktePfad) Then
                TabPageAktePfad.Enabled = True
            Else
                TabPageAktePfad.Enabled = False
                ' A disabled tab must not stay selected, so the view falls back to the links tab.
                If TabControlDokumente.SelectedTabPage Is TabPageAktePfad Then
                    TabControlDokumente.SelectedTabPage = TabPageDocumentLinks
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The folder list is rebuilt every time the tab is selected, so it shows the disk contents as
    ''' they are at that moment.
    ''' </summary>
    Private Sub TabControlDokumente_SelectedPageChanged(sender As Object, e As DevExpress.XtraTab.TabPageChangedEventArgs) Handles TabControlDokumente.SelectedPageChanged
        If TabControlDokumente.SelectedTabPage Is TabPageAktePfad Then
            LoadFolderDocs()
        End If
    End Sub

    Private Sub LoadFolderDocs()
        _lofi = New List(Of FileInfo)

        Dim strPath As String

        Try
            strPath = _Session.ActiveDocument.Head.AktePfad
            ' Folder fallback order: the head's folder, then the directory of the document file,
            ' then the configured default path for new documents.
            If strPath = "" OrElse Not Directory.Exists(strPath) Then strPath = Path.GetDirectoryName(_Session.ActiveDocument.Filename)
            If strPath = "" OrElse Not Directory.Exists(strPath) Then strPath = DocServer.Configuration.DocumentNewDefaultPath
            ' When none of the candidates exists, the list stays empty and the grid below is
            ' cleared.
            If strPath <> "" AndAlso Directory.Exists(strPath) Then
                Dim di As New DirectoryInfo(strPath)
                ' Only the top-level folder is read; subfolders are not searched.
                Dim fileInfos As FileInfo() = di.GetFiles("*")

                For Each fi As FileInfo In fileInfos
                    ' Extensions are matched against the patterns case-insensitively, so ".PDF"
                    ' matches ".pdf".
                    If {".pdf", ".txt", ".xls*", ".doc*"}.Any(Function(p) fi.Extension.ToLower Like p) Then
                        Try
                            _lofi.Add(fi)
                        Catch ex As Exception
                        End Try
                    End If
                Next
            End If

        Catch ex As Exception

        End Try
        ' Runs after the Try, so even after an error the grid is bound, possibly to an empty list.
        ' Each file is wrapped in a new DocumentLink for the active document; these wrappers are
        ' not added to the document's own link list.
        GridControlAktePfad.DataSource = _lofi.Select(Function(fi) New EVVONEX.DocServer.DocumentLink(_Session.ActiveDocument, fi.FullName)).ToList
    End Sub

    ''' <summary>
    ''' Fires for whichever head object is currently held in _Kopfdaten.
    ''' </summary>
    Private Sub _Kopfdaten_AktePfadChanged(sender As Object, e As EventArgs) Handles _Kopfdaten.AktePfadChanged
        ShowDocTabPages()
    End Sub

    Private Sub ToolTipController1_GetActiveObjectInfo(sender As Object, e As DevExpress.Utils.ToolTipControllerGetActiveObjectInfoEventArgs) Handles ToolTipController1.GetActiveObjectInfo
        ' Supplies a tooltip only when no other tooltip is set yet and the pointer is over the
        ' documents grid.
        If e.Info Is Nothing AndAlso e.SelectedControl Is GridControlDocuments Then
            Dim view As DevExpress.XtraGrid.Views.Grid.GridView = TryCast(GridControlDocuments.FocusedView, DevExpress.XtraGrid.Views.Grid.GridView)
            Dim info As DevExpress.XtraGrid.Views.Grid.ViewInfo.GridHitInfo = view.CalcHitInfo(e.ControlMousePosition)

            If info.InRowCell Then
                Try
                    Dim obj As Object = Nothing
                    ' Turns the visual row handle into a data-source index, so the right link is
                    ' found even when the grid is sorted or filtered.
                    Dim DSRowIndex As Integer = view.GetDataSourceRowIndex(info.RowHandle)
                    obj = DocumentLinkBindingSource.List(DSRowIndex)

                    If obj Is Nothing Then
                        Console.WriteLine("info.RowHandle = " & info.RowHandle & ": DR is Nothing")
                        Exit Sub
                    End If

                    If Not TypeOf obj Is EVVONEX.DocServer.DocumentLink Then Exit Sub

                    Dim dokumentLink As EVVONEX.DocServer.DocumentLink = CType(obj, EVVONEX.DocServer.DocumentLink)

                    ' Field names are trimmed and lower-cased, so the column matching ignores
                    ' case.
                    Select Case info.Column.FieldName.Trim.ToLower
                        Case "dateiname"

                            Try
                                If Not IsDBNull(dokumentLink.Path) Then
                                    Dim tipText1 As String = dokumentLink.Path
                                    ' The row-and-column key identifies the cell, so the tooltip
                                    ' changes when the pointer moves to another cell.
                                    Dim eligibleTo As String = info.RowHandle.ToString & " - " & info.Column.ToString

                                    e.Info = New DevExpress.Utils.ToolTipControlInfo(eligibleTo, tipText1)
                                End If
                            Catch ex As Exception

                            End Try

                        Case "selected"

                            Try
                                If Not IsDBNull(dokumentLink.Selected) Then
                                    Dim tipText2 As String = ""
                                    If dokumentLink.Selected Then
                                        tipText2 = "Das Dokument ist markiert (ausgewählt)."
                                    Else
                                        tipText2 = "Das Dokument ist nicht markiert (ausgewählt)."
                                    End If

                                    Dim eligibleTo As String = info.RowHandle.ToString & " - " & info.Column.ToString

                                    e.Info = New DevExpress.Utils.ToolTipControlInfo(eligibleTo, tipText2)
                                End If
                            Catch ex As Exception

                            End Try

                        Case "beschreibung"

                            Try
                                If Not IsDBNull(dokumentLink.Beschreibung) Then
                                    Dim tipText3 As String = dokumentLink.Beschreibung
                                    Dim eligibleTo As String = info.RowHandle.ToString & " - " & info.Column.ToString

                                    e.Info = New DevExpress.Utils.ToolTipControlInfo(eligibleTo, tipText3)
                                End If
                            Catch ex As Exception

                            End Try

                        Case "wiedervorlage"

                            Try
                                If Not IsDBNull(dokumentLink.Wiedervorlage) Then
                                    ' Shows the resubmission date as day.month.year and the time
                                    ' as 24-hour hours:minutes, then puts the memo on the next
                                    ' line.
                                    Dim tipText4 As String = "Wiedervorlage am " & Format(dokumentLink.Wiedervorlage, "dd.MM.yyyy") & " um " & Format(dokumentLink.Wiedervorlage, "HH:mm") & " Uhr." & vbCrLf
                                    tipText4 = tipText4 & dokumentLink.Memo

                                    Dim eligibleTo As String = info.RowHandle.ToString & " - " & info.Column.ToString

                                    e.Info = New DevExpress.Utils.ToolTipControlInfo(eligibleTo, tipText4)
                                End If
                            Catch ex As Exception

                            End Try

                        Case "druckenmitpdf"

                            Try
                                If Not IsDBNull(dokumentLink.DruckenMitPDF) Then
                                    Dim tipText5 As String = "Zusammen mit Forderungsaufstellung drucken."

                                    ' The extra PDF text and its heading are added after a blank
                                    ' line, and only when that text is not empty.
                                    If dokumentLink.PdfText <> "" Then
                                        tipText5 = tipText5 & vbCrLf & vbCrLf & "Zusätzlichen Text ausgeben:" & vbCrLf
                                        tipText5 = tipText5 & dokumentLink.PdfText
                                    End If

                                    Dim eligibleTo As String = info.RowHandle.ToString & " - " & info.Column.ToString

                                    e.Info = New DevExpress.Utils.ToolTipControlInfo(eligibleTo, tipText5)
                                End If
                            Catch ex As Exception

                            End Try

                        Case Else

                    End Select

                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

    ''' <summary>
    ''' Keeps the document and its journal in WithEvents fields; passing Nothing clears the journal
    ''' subscription.
    ''' </summary>
    Friend Sub LoadDocument(ByVal FA As Document)
        _Document = FA
        If FA Is Nothing Then
            _Journal = Nothing
        Else
            _Journal = FA.Journal
        End If
    End Sub

    Private Sub CMenuEditPosting_Click(sender As Object, e As EventArgs) Handles CMenuStripJournalEditPosting.Click
        _application.EditActiveBuchung()
    End Sub

    ''' <summary>
    ''' Does something only when the clicked item's Tag holds a DocumentLink; any other sender or
    ''' Tag is ignored.
    ''' </summary>
    Private Sub fileMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ÖffnenToolStripMenuItem.Click
        If TypeOf sender Is ToolStripMenuItem Then
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            If menuItem.Tag IsNot Nothing Then
                If TypeOf menuItem.Tag Is EVVONEX.DocServer.DocumentLink Then
                    CType(menuItem.Tag, EVVONEX.DocServer.DocumentLink).OpenFile()
                End If
            End If
        End If
    End Sub

    Private Sub removeFileMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EntfernenToolStripMenuItem.Click
        If TypeOf sender Is ToolStripMenuItem Then
            Dim menuItem As ToolStripMenuItem = CType(sender, ToolStripMenuItem)
            If menuItem.Tag IsNot Nothing Then
                If TypeOf menuItem.Tag Is EVVONEX.DocServer.DocumentLink Then
                    Dim dl = CType(menuItem.Tag, EVVONEX.DocServer.DocumentLink)
                    Try
                        ' Removes links by path from whichever document is active at click time;
                        ' any error is ignored.
                        My.Application.Session.ActiveDocument.DocumentLinks.RemoveByPath(dl.Path)
                    Catch ex As Exception
                    End Try
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Raised by the application when a document opens. DoEvents lets pending UI messages run, and
    ''' any failure is reported to the user.
    ''' </summary>
    Private Sub _Application_DocumentOpened(Doc As Document) Handles _application.DocumentOpened
        Try
            LoadDocument(Doc)
            My.Application.DoEvents()
        Catch ex As Exception
            Messaging.ShowError("Fehler in LoadDocument: ", "", ex, "")
        End Try
    End Sub

    ''' <summary>
    ''' Returns Nothing when the binding source has no current item or that item is not a
    ''' DocumentLink.
    ''' </summary>
    Private Function CurrentDocumentLink() As EVVONEX.DocServer.DocumentLink
        Dim cur As Object = DocumentLinkBindingSource.Current

        If TypeOf (cur) Is EVVONEX.DocServer.DocumentLink Then
            Return CType(cur, EVVONEX.DocServer.DocumentLink)
        Else
            Return Nothing
        End If
    End Function

    Private Sub ucViewDocuments_Load(sender As Object, e As EventArgs) Handles Me.Load
    End Sub

    ''' <summary>
    '''  gibt den Fokus an die dieser Ansicht zugeordneten Grid-Ansicht weiter
    ''' </summary>
    Public Sub FocusGrid() Implements Interfaces.IucViewWithGrid.FocusGrid
        GridViewDocuments.Focus()
    End Sub

    Private Sub loadCurrentDocument()
        Dim dl As EVVONEX.DocServer.DocumentLink = CurrentDocumentLink()
        ' Previews only .pdf links (extension compared in lower case) whose file still exists.
        If dl IsNot Nothing AndAlso dl.Path <> "" AndAlso Path.GetExtension(dl.Path).ToLower = ".pdf" AndAlso File.Exists(dl.Path) Then
            PdfViewer1.LoadDocument(dl.Path)
        Else
            Try
                ' Loading an empty path is meant to clear the viewer; any exception from it is
                ' discarded.
                PdfViewer1.LoadDocument("")
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Also handles visibility changes of the preview page. A PDF is loaded only while the preview
    ''' tab is selected, so browsing rows with the preview hidden does not load files.
    ''' </summary>
    Private Sub DocumentLinkBindingSource_CurrentChanged(sender As Object, e As EventArgs) Handles DocumentLinkBindingSource.CurrentChanged, TabPageVorschau.VisibleChanged
        If TabControlBearbeitenVorschau.SelectedTabPage Is TabPageVorschau Then
            loadCurrentDocument()
        End If
    End Sub

    Private Sub LabelControl1_Click(sender As Object, e As EventArgs) Handles lblBeschreibung.Click
    End Sub

    ''' <summary>
    ''' Double-click opens the link of the current row; nothing happens when no link is current.
    ''' </summary>
    Private Sub GridControlDocuments_DoubleClick(sender As Object, e As EventArgs) Handles GridControlDocuments.DoubleClick
        Dim dl As EVVONEX.DocServer.DocumentLink = CurrentDocumentLink()
        If dl IsNot Nothing Then dl.OpenFile()
    End Sub
End Class
