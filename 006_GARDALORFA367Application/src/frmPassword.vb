' Checks an unlock code. A match resets and saves the failure counter, NOAC and LAC; any other
' input increments and saves Falsetries, then shows a support message.
Imports GARDALOR.FA367.Toolbox.SettingsHelper

Public Class frmPassword

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Checkit()
    End Sub

    Private Sub Checkit()
        If TextBox1.Text = "<UNLOCK_PASSWORD>" Then
            My.Settings.Falsetries = 0
            My.Settings.NOAC = 0
            My.Settings.LAC = CDate("01.01.2000")
            SafeSave(My.Settings)
            Exit Sub
        End If

        My.Settings.Falsetries += 1
        SafeSave(My.Settings)
        MsgBox("Bitte sprechen Sie unseren Support an!")

        ' The counter is saved before this check, so failures add up across runs; the sixth wrong
        ' entry makes it 6 and ends the process.
        If My.Settings.Falsetries > 5 Then
            MsgBox("Das Programm wird nun beendet!")
            End
        End If

    End Sub
End Class
