Imports System.ComponentModel
Imports System.IO
Imports System.Net

Namespace FA367.Toolbox
''' <summary>
''' Lädt DownloadURL mit Fortschrittsbalken in den Download-Ordner des Benutzers.
''' DialogResult OK: DownloadedFilename ist da; Abort: ErrorMessage sagt warum; Cancel: abgebrochen.
''' </summary>
Public Class frmDownload
    Inherits Form

    Public Property DownloadURL As String
    Public Property LocalFilename As String
    Public Property DownloadedFilename As String
    Public Property ErrorMessage As String

    ''' <summary>
    ''' WithEvents connects the progress and completion handlers below to this client.
    ''' </summary>
    Private WithEvents _client As New WebClient
    Private ReadOnly _progress As New ProgressBar With {.Dock = DockStyle.Top}
    Private WithEvents _cancel As New Button With {.Text = "Abbrechen", .Dock = DockStyle.Bottom}

    Public Sub New()
        Text = "Download"
        Size = New Size(400, 120)
        StartPosition = FormStartPosition.CenterScreen
        Controls.Add(_progress)
        Controls.Add(_cancel)
    End Sub

    ''' <summary>
    ''' The download starts only once the form is visible. CreateDirectory does nothing when the
    ''' folder already exists. DownloadedFilename is set before the download starts, so it holds the
    ''' target path even after Cancel or Abort.
    ''' </summary>
    Private Sub frmDownload_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "Downloads")
        Directory.CreateDirectory(folder)
        DownloadedFilename = Path.Combine(folder, LocalFilename)
        _client.DownloadFileAsync(New Uri(DownloadURL), DownloadedFilename)
    End Sub

    ''' <summary>
    ''' The download was started from the UI thread, so this event arrives there. ProgressPercentage
    ''' (0 to 100) fits the ProgressBar's default range.
    ''' </summary>
    Private Sub _client_DownloadProgressChanged(sender As Object, e As DownloadProgressChangedEventArgs) Handles _client.DownloadProgressChanged
        _progress.Value = e.ProgressPercentage
    End Sub

    ''' <summary>
    ''' Setting DialogResult closes the modal form. Cancelled is checked before Error, so a
    ''' cancelled download ends as Cancel rather than Abort.
    ''' </summary>
    Private Sub _client_DownloadFileCompleted(sender As Object, e As AsyncCompletedEventArgs) Handles _client.DownloadFileCompleted
        If e.Cancelled Then
            DialogResult = DialogResult.Cancel
        ElseIf e.Error IsNot Nothing Then
            ErrorMessage = e.Error.Message
            DialogResult = DialogResult.Abort
        Else
            DialogResult = DialogResult.OK
        End If
    End Sub

    ''' <summary>
    ''' CancelAsync only requests the stop; the form closes when DownloadFileCompleted reports
    ''' Cancelled.
    ''' </summary>
    Private Sub _cancel_Click(sender As Object, e As EventArgs) Handles _cancel.Click
        _client.CancelAsync()
    End Sub

End Class
End Namespace
