''' <summary>
''' Lets subscribers react to license-related actions through the LicenseAction event.
''' RaiseLicenseEvent builds the event arguments from the chosen action and raises the event, and
''' being Protected it is callable only from this class and its subclasses.
''' </summary>
Public Class UcLicense

    Public Event LicenseAction(ByVal sender As Object, ByVal e As LicenseEventArgs)

    ''' <summary>
    ''' Payload passed with LicenseAction. Action holds the chosen value, and Cancel starts out
    ''' derived from it.
    ''' </summary>
    Public Class LicenseEventArgs : Inherits System.EventArgs
        Public Property Action As LicenseActionEnum
        Public Property Cancel As Boolean
    End Class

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
        OpenWwwSolremexDe
        OpenVersionsVergleich
        OpenFa367deHilfe
        CreateMail
    End Enum

    Friend Property License As GARDALOR.Recht.Api.LicenseCheck.License

    Public Sub SetLicenseKey(ByVal key As String)
        Dim Lic As New GARDALOR.Recht.Api.LicenseCheck.License(key, "")
    End Sub


    Protected Sub RaiseLicenseEvent(ByVal Action As LicenseActionEnum)
        Dim ea As New LicenseEventArgs
        ea.Action = Action
        ' Cancel starts True only for LicenseActionEnum.Cancel; every other action, Unknown
        ' included, arrives at handlers with Cancel = False.
        ea.Cancel = (Action = LicenseActionEnum.Cancel)
        RaiseEvent LicenseAction(Me, ea)
    End Sub

    Friend Overridable Sub Initialize(ByVal Lic As GARDALOR.Recht.Api.LicenseCheck.License)


    End Sub

End Class
