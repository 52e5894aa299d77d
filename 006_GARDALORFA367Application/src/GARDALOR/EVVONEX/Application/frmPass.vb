' A password dialog that compares the entered text with an expected string assembled from fixed
' pieces and stores the result in CorrectPw. Failed attempts are counted in the persisted tries
' setting, and a success resets it to zero. When the dialog is shown after more than two recorded
' failures, input is blocked for two seconds per recorded try.
Imports GARDALOR.FA367.Application
Imports GARDALOR.EVVONEX.Toolbox

Namespace Global.GARDALOR.EVVONEX.Application
Public Class frmPass
    Public Property CorrectPw As Boolean = False

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        '' Definieren jedes Wortes in einer separaten Variablen
        Dim word1 As String = "Imp"
        Dim word2 As String = "ort#"
        Dim word3 As String = "24#"
        Dim word4 As String = "04#"
        Dim number As Integer = 64 ' Deine Zahl

        '' Zusammenfügen zum Gesamttext
        Dim gesamtText As String = word1 & word2 & word3 & word4 & number
        ' Here the = compares the two strings, and the resulting Boolean is assigned to CorrectPw.
        CorrectPw = txtpw.Text = gesamtText

        If CorrectPw Then
            FA367.Application.My.Settings.tries = 0
            ' The counter is saved so it survives restarts, because frmPass_Shown reads it to
            ' decide on the lockout.
            SettingsHelper.SafeSave(FA367.Application.My.Settings)
            Me.Label2.Visible = True
            Me.Refresh()
            FA367.Application.My.Application.DoEvents()
            ' Refresh and DoEvents paint Label2 first, then the UI thread blocks for three seconds
            ' while it stays visible.
            System.Threading.Thread.Sleep(3000)
            Me.Label2.Visible = False
        Else
            FA367.Application.My.Settings.tries += 1
            SettingsHelper.SafeSave(FA367.Application.My.Settings)
        End If
        ' The result is OK whether or not the password matched, so callers must check CorrectPw.
        Me.DialogResult = DialogResult.OK
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        CorrectPw = False
        Me.DialogResult = DialogResult.Cancel
        Close()
    End Sub

    Private Sub frmPass_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Label1.Visible = False
        Label2.Visible = False
        FA367.Application.My.Application.DoEvents()
        If FA367.Application.My.Settings.tries > 2 Then
            Me.btnOK.Enabled = False
            Me.txtpw.Enabled = False
            Me.Label1.Visible = True
            Me.Refresh()
            FA367.Application.My.Application.DoEvents()
            ' For example, tries 3 waits 6000 ms, and each further failure adds two seconds.
            System.Threading.Thread.Sleep(2000 * FA367.Application.My.Settings.tries)
            Me.btnOK.Enabled = True
            Me.txtpw.Enabled = True
            Me.Label1.Visible = False
            Me.Refresh()
            FA367.Application.My.Application.DoEvents()
        End If
    End Sub
 
End Class
End Namespace
