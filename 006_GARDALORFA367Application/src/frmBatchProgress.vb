''' <summary>
''' Progress window of the batch runs over the visible files of the file list. The run itself works
''' on the UI thread; UpdateProgress lets pending messages through, so the Cancel button is seen.
''' </summary>
Public Class frmBatchProgress
    Inherits Form

    Private ReadOnly lblTitle As New Label
    Private ReadOnly ProgressBar1 As New ProgressBar
    Private ReadOnly lblCount As New Label
    Private ReadOnly lblFile As New Label
    Private WithEvents btnCancel As New Button

    Private _Cancelled As Boolean = False
    Private _Closing As Boolean = False

    Public Sub New()
        Me.Text = "Verarbeitung"
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.MaximizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(460, 150)

        lblTitle.SetBounds(12, 12, 436, 20)
        lblTitle.Font = New Font(Me.Font, FontStyle.Bold)
        ProgressBar1.SetBounds(12, 38, 436, 22)
        lblCount.SetBounds(12, 66, 436, 18)
        lblFile.SetBounds(12, 86, 436, 18)
        lblFile.AutoEllipsis = True
        btnCancel.SetBounds(348, 114, 100, 26)
        btnCancel.Text = "Abbrechen"
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {lblTitle, ProgressBar1, lblCount, lblFile, btnCancel})
    End Sub

    ''' <summary>
    ''' True once the user asked to stop; the caller ends its loop then.
    ''' </summary>
    Public ReadOnly Property IsCancelled As Boolean
        Get
            Return _Cancelled
        End Get
    End Property

    Public Sub Initialize(ByVal total As Integer, ByVal title As String)
        _Cancelled = False
        lblTitle.Text = title
        Me.Text = title
        ProgressBar1.Minimum = 0
        ProgressBar1.Maximum = Math.Max(total, 1)
        ProgressBar1.Value = 0
        lblCount.Text = "0 von " & total.ToString
        lblFile.Text = ""
    End Sub

    ''' <summary>
    ''' Shows file number current of total and the file name.
    ''' </summary>
    Public Sub UpdateProgress(ByVal current As Integer, ByVal total As Integer, ByVal fileName As String)
        If Me.IsDisposed Then Exit Sub
        ProgressBar1.Maximum = Math.Max(total, 1)
        ProgressBar1.Value = Math.Max(0, Math.Min(current, ProgressBar1.Maximum))
        lblCount.Text = current.ToString & " von " & total.ToString
        lblFile.Text = fileName
        Me.Refresh()
        System.Windows.Forms.Application.DoEvents()
    End Sub

    ''' <summary>
    ''' Closes the window from the caller's code, also from another thread and after it was closed
    ''' already.
    ''' </summary>
    Public Sub SafeClose()
        If Me.IsDisposed Then Exit Sub
        If Me.InvokeRequired Then
            Me.Invoke(New MethodInvoker(AddressOf SafeClose))
            Exit Sub
        End If
        _Closing = True
        Me.Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _Cancelled = True
        btnCancel.Enabled = False
        btnCancel.Text = "Wird abgebrochen..."
    End Sub

    ''' <summary>
    ''' Closing the window by hand counts as cancel; the window stays until the run ends.
    ''' </summary>
    Private Sub frmBatchProgress_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Not _Closing AndAlso e.CloseReason = CloseReason.UserClosing Then
            _Cancelled = True
            e.Cancel = True
        End If
    End Sub

End Class
