''' <summary>
''' Form that takes the application title on load, then on being shown appends " - " and whatever
''' lblTitle holds at that moment.
''' </summary>
Public Class frmMsgBoxShowAgain


    Private Sub frmMsgBoxShowAgain_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Text = My.Application.Info.Title
    End Sub

    Private Sub frmMsgBoxShowAgain_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        Me.Text = My.Application.Info.Title & " - " & lblTitle.Text
    End Sub


End Class
