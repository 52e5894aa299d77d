' Shows a release's features, summary and update type, and offers its release notes. On load it
' reads release_info and product, which the caller sets beforehand. Following the online-version
' link ends the dialog with Retry.
Imports GARDALOR.FA367.Application.Update
Imports GARDALOR.Recht.Api

Public Class fInstallSkipUpdateAPI
    Dim _mover As FormMoveSize
    WithEvents _Timer As System.Windows.Forms.Timer

    Private _SecondsRemaining As Integer = 30

    ''' <summary>
    ''' Either property may be Nothing, and that part of the display is then left unfilled.
    ''' </summary>
    Friend Property product As api_product
    Friend Property release_info As api_release_info

    Private Sub lblOnlineVersion_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblOnlineVersion.LinkClicked


        ' Setting DialogResult before Close gives the caller Retry as the dialog's result.
        Me.DialogResult = DialogResult.Retry

        Me.Close()


    End Sub

    Private Sub fInstallSkipUpdate_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AllowTransparency = True
        Me.Opacity = 0.99
        Me.BringToFront()


        If release_info IsNot Nothing Then
            If release_info.features IsNot Nothing Then GridControl1.DataSource = release_info.features

            ' release_info.release is read without a Nothing check, so it must be set whenever
            ' release_info is.
            lblKurzbeschreibung.Text = release_info.release.comment
            lblUpdateTyp.Text = release_info.release.ReleaseCategoryText()
        End If

        ' Nothing and an empty string both count as having no release-notes URL.
        If product IsNot Nothing AndAlso product.url_releasenotes IsNot Nothing AndAlso product.url_releasenotes <> "" Then
            btnReleaseNotes.Enabled = True
        Else
            btnReleaseNotes.Enabled = False
        End If

        _mover = New FormMoveSize(Me, lblHeader, Nothing, picMin, Nothing)

    End Sub


    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnReleaseNotes.Click

    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click

    End Sub
End Class
