' Turns each button and link click into a call to RaiseLicenseEvent with a matching
' LicenseActionEnum value, and on Initialize passes the license to the base class before showing
' its details in the text boxes.
Imports GARDALOR.Recht.Gebuehren
Imports GARDALOR.AuU.Interface.LicenseCheck

Public Class ucLicenseStandard

    Private Sub btnDeactivateUsers_Click(sender As Object, e As EventArgs) Handles btnDeactivateUsers.Click
        RaiseLicenseEvent(LicenseActionEnum.DeActivateUsers)

    End Sub

    Private Sub btnBuyUpgrade_Click(sender As Object, e As EventArgs) Handles btnBuyUpgrade.Click

        RaiseLicenseEvent(LicenseActionEnum.BuyUpgrade)
    End Sub

    Private Sub btnSaveLicense_Click(sender As Object, e As EventArgs)

        RaiseLicenseEvent(LicenseActionEnum.Save)

    End Sub

    ''' <summary>
    ''' Cancel raises no separate cancel action; it reports ProceedWithExisting.
    ''' </summary>
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

        RaiseLicenseEvent(LicenseActionEnum.ProceedWithExisting)
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        RaiseLicenseEvent(LicenseActionEnum.OpenWwwSolremexDe)

    End Sub

    Friend Overrides Sub Initialize(Lic As LicenseCheck.License)
        MyBase.Initialize(Lic)
        ' All four fields are filled only when EvalDate is set; otherwise they keep whatever text
        ' they already had.
        If Lic.EvalDate.HasValue Then
            ' The pattern gives a two-digit day and month and a four-digit year, separated by
            ' dots.
            txtDatum.Text = Format(Lic.EvalDate.Value, "dd.MM.yyyy")
            txtLizenzTyp.Text = Lic.LicenseType.ToString
            txtLizenzVersion.Text = Lic.LicenseVersion.ToString
            txtMaxBenutzer.Text = Lic.MaxActiveUsers.ToString
        End If

    End Sub

End Class
