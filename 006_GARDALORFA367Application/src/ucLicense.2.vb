''' <summary>
''' Reports a user's license choices to subscribers through the LicenseAction event.
''' RaiseLicenseEvent wraps one LicenseActionEnum value in LicenseEventArgs and sets Cancel to True
''' only when that value is Cancel, so a handler can test either field. Initialize is overridable,
''' so derived controls can take a License, and the public License property holds one for callers.
''' </summary>
Public Class ucLicense

    Public Event LicenseAction(ByVal sender As Object, ByVal e As LicenseEventArgs)
    Public Property License As LicenseCheck.License

    Public Sub SetLicenseKey(key As String)
        Dim LP As New LicenseCheck.License(key, "")
    End Sub


    Protected Sub RaiseLicenseEvent(ByVal Action As LicenseActionEnum)
        Dim md As New LicenseEventArgs
        md.Action = Action
        md.Cancel = Action = LicenseActionEnum.Cancel
        RaiseEvent LicenseAction(Me, md)
    End Sub
    Public Overridable Sub Initialize(Lic As LicenseCheck.License)

    End Sub


    Public Enum LicenseActionEnum
        Unknown
        Cancel
        Activate
        Register
        BuyUpgrade
        DeleteLicense
        SET_FM_DEMO_License
        Save
        ProceedWithExisting
        DeActivateUsers
        OpenWWWbNICEde
        OpenVersionsVergleich
    End Enum
    Public Class LicenseEventArgs
        Inherits EventArgs
        Public Property Action As LicenseActionEnum
        Public Property Cancel As Boolean
    End Class
End Class
