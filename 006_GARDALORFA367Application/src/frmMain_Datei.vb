''' <summary>
''' The Datei menu: new, open, save and close of the statement, and what the main window shows
''' when the session opens or recalculates a document.
''' </summary>
Partial Public Class frmMain

    Private Sub MenuDateiNeuToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiNeuToolStripMenuItem.Click
        _application.FileNew()
    End Sub

    Private Sub MenuDateiÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiÖffnenToolStripMenuItem.Click
        _application.FileOpenDialog(FaApplication.openMergeEnum.Open)
    End Sub

    Private Sub MenuDateiSpeichernToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiSpeichernToolStripMenuItem.Click
        If _application.FileSave() Then ShowTitle()
    End Sub

    Private Sub MenuDateiSpeichernUnterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuDateiSpeichernUnterToolStripMenuItem.Click
        If _application.FileSaveAs() Then ShowTitle()
    End Sub

    ''' <summary>
    ''' The title bar names the file of the active document, or the new statement's case title.
    ''' </summary>
    Private Sub ShowTitle()
        Dim doc As Document = _session.ActiveDocument
        If doc Is Nothing Then
            Me.Text = My.Application.Info.Title
        ElseIf doc.Filename Is Nothing OrElse doc.Filename = "" Then
            Me.Text = My.Application.Info.Title & " - " & doc.Head.InSachen
        Else
            Me.Text = My.Application.Info.Title & " - " & doc.Filename
        End If
    End Sub

    Private Sub _session_DocOpened(Sender As Session, e As Session.SessionFileEventArgs) Handles _session.DocOpened
        ShowTitle()
        CheckInterestExpriation()
    End Sub

    ''' <summary>
    ''' A change of the interest days recalculates the document: the views keep their mode.
    ''' </summary>
    Private Sub _session_Recalculated(sender As Session, e As Session.SessionFileEventArgs) Handles _session.Recalculated
        LoadData(False)
    End Sub

    Private Sub _application_OnDocNewFinished() Handles _application.OnDocNewFinished
        ShowTitle()
        SetDisplayMode(DisplayMode.Journal)
    End Sub

End Class
