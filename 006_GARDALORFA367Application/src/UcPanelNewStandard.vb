''' <summary>
''' A panel that lays out two centred buttons and a label, and forwards clicks to the application's
''' new-file, open-file and two video-link calls.
''' </summary>
Public Class UcPanelNewStandard

    Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
        My.Application.FaApplication.FileNew()
    End Sub

    Public Sub Initialize()
        ' Centres the button pair with a 46-pixel gap; e.g. width 400 and buttons 100 wide give
        ' (400-200-46)/2 = 77, so btnOpen lands at 223.
        btnNew.Left = CInt((Me.Width - 2 * btnNew.Width - 46) / 2)
        btnOpen.Left = btnNew.Left + 46 + btnNew.Width
        Label2.Left = (Me.Width - Label2.Width) \ 2
    End Sub

    Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
        My.Application.FaApplication.FileOpenDialog(FaApplication.openMergeEnum.Open)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        WebCalls.VideoKurz()
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        WebCalls.VideoLang()
    End Sub


    Friend Sub FormatControls()
        ' Reruns the same layout, so sizing changes recompute positions.
        Initialize()
    End Sub

End Class
