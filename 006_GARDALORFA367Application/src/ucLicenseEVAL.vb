''' <summary>
''' User control for an evaluation license that turns each handled button or link click into a
''' LicenseActionEnum value passed on through the inherited RaiseLicenseEvent. Initialize runs the
''' base setup first, then fills the display fields from the given License.
''' </summary>
Public Class ucLicenseEVAL
    Inherits UcLicense


    Private Sub btnBuyUpgrade_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuyUpgrade.Click

        RaiseLicenseEvent(LicenseActionEnum.BuyUpgrade)
    End Sub
    Private Sub btnSaveLicense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        RaiseLicenseEvent(LicenseActionEnum.Save)
    End Sub

    ''' <summary>
    ''' Cancel does not abort; it raises ProceedWithExisting, so the caller carries on with the
    ''' current license.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        RaiseLicenseEvent(LicenseActionEnum.ProceedWithExisting)
    End Sub

    Friend Overrides Sub Initialize(ByVal Lic As Recht.Api.LicenseCheck.License)
        MyBase.Initialize(Lic)

        ' All four fields are filled only when EvalDate has a value, so type, version and user
        ' count also stay unchanged without it.
        If Lic.EvalDate.HasValue Then
            txtDatum.Text = Format(Lic.EvalDate.Value, "dd.MM.yyyy")
            txtLizenzTyp.Text = Lic.LicenseType.ToString
            txtLizenzVersion.Text = Lic.LicenseVersion.ToString
            txtMaxBenutzer.Text = Lic.MaxActiveUsers.ToString
        End If

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        RaiseLicenseEvent(LicenseActionEnum.OpenWwwSolremexDe)
    End Sub

    Private Sub btnDeactivateUsers_Click(sender As Object, e As EventArgs) Handles btnDeactivateUsers.Click
        RaiseLicenseEvent(LicenseActionEnum.DeActivateUsers)
    End Sub
End Class
