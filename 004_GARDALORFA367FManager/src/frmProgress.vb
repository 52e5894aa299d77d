' A fixed-size, always-on-top dialog with no close button that shows processing progress as a
' percentage bar plus a "current/total" label. Callers on any thread can call UpdateProgress,
' which moves itself onto the UI thread before touching the controls.
Imports GARDALOR.FA367.Application
Namespace Global.GARDALOR.EVVONEX.Application
Public Class frmProgress
    Inherits System.Windows.Forms.Form

    Private WithEvents progressBar As ProgressBar
    Private lblStatus As Label
    Public Sub New()
        ' Initialisieren Sie die ProgressBar
        progressBar = New ProgressBar()
        lblStatus = New Label()

        ' Einstellungen für das Formular
        Me.Text = "Datenverarbeitung"
        Me.Size = New Size(400, 120)
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.ControlBox = False ' Dies entfernt die Steuerungsbox, einschließlich des Schließen-Buttons

        ' ProgressBar hinzufügen und konfigurieren
        progressBar.Location = New Point(20, 40)
        progressBar.Size = New Size(350, 20)
        progressBar.Minimum = 0
        ' A range of 0 to 100 lets UpdateProgress assign a percentage directly.
        progressBar.Maximum = 100
        progressBar.Step = 1
        Me.Controls.Add(progressBar)

        ' Label hinzufügen und konfigurieren
        lblStatus.Location = New Point(20, 10)
        lblStatus.Size = New Size(350, 20)
        lblStatus.TextAlign = ContentAlignment.MiddleCenter
        lblStatus.Text = "Verarbeite Daten..."
        Me.Controls.Add(lblStatus)
        Me.TopMost = True
    End Sub
    '' Methode zum Aktualisieren der ProgressBar
    Public Sub UpdateProgress(current As Integer, total As Integer)
        ' Überprüfen, ob ein Invoke erforderlich ist
        If Me.InvokeRequired Then
            ' Invoke runs this same method synchronously on the UI thread, where InvokeRequired is
            ' False, so the Else branch does the update.
            Me.Invoke(New Action(Of Integer, Integer)(AddressOf UpdateProgress), current, total)
            Return
        Else
            ' For example, current 3 and total 8 gives 0.375 * 100 = 37.5, which CInt rounds to
            ' 38. Current must stay between 0 and total so the value stays within 0 to 100.
            progressBar.Value = CInt((current / total) * 100)
            lblStatus.Text = $"Verarbeitung: {current}/{total}"
        End If

    ' Refresh repaints immediately instead of waiting for the message loop.
    Me.Refresh()
       
    End Sub
End Class
End Namespace
