''' <summary>
''' Licence dialog: shows the licence key in use and its state, takes a new key and stores it only
''' when LicenseCheck accepts it. Below, the panel that fits the licence (order and register,
''' evaluation, or full licence) is shown; its actions are carried out here.
''' </summary>
Public Class frmLicense
    Inherits Form

    Friend WithEvents txtLicense As New TextBox
    Private ReadOnly lblLicense As New Label
    Private ReadOnly lblStatus As New Label
    Private WithEvents btnSave As New Button
    Private ReadOnly pnlHost As New Panel
    Private _Panel As ucLicense

    Public Sub New()
        Me.Text = "Lizenz"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(760, 600)

        lblLicense.Text = "&Lizenzschlüssel"
        lblLicense.SetBounds(12, 15, 100, 20)
        txtLicense.SetBounds(116, 12, 480, 22)
        txtLicense.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        btnSave.Text = "&Prüfen und speichern"
        btnSave.SetBounds(604, 10, 144, 26)
        btnSave.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        lblStatus.SetBounds(116, 40, 632, 20)
        lblStatus.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        pnlHost.SetBounds(0, 66, 760, 534)
        pnlHost.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        pnlHost.AutoScroll = True
        Me.AcceptButton = btnSave
        Me.Controls.AddRange(New Control() {lblLicense, txtLicense, btnSave, lblStatus, pnlHost})
    End Sub

    Private Sub frmLicense_Load(sender As Object, e As EventArgs) Handles Me.Load
        ShowLicense(My.Application.License)
    End Sub

    ''' <summary>
    ''' Shows key, type, version and validity of Lic and the panel for its version.
    ''' </summary>
    Private Sub ShowLicense(ByVal Lic As LicenseCheck.License)
        If _Panel IsNot Nothing Then
            pnlHost.Controls.Remove(_Panel)
            _Panel.Dispose()
            _Panel = Nothing
        End If
        If Lic Is Nothing Then
            txtLicense.Text = ""
            lblStatus.Text = "Es ist keine Lizenz eingetragen."
            Lic = New LicenseCheck.License("", "")
        Else
            txtLicense.Text = Lic.LicenseKey
            lblStatus.Text = Lic.LicenseType.ToString & " " & Lic.LicenseVersion.ToString & If(IsValid(Lic), "", " - ungültig")
        End If

        Select Case Lic.LicenseVersion
            Case LicenseCheck.LicenseVersionEnum.Professional
                _Panel = New ucLicenseStandard
            Case LicenseCheck.LicenseVersionEnum.Evaluation
                _Panel = New ucLicenseEVAL
            Case Else
                Dim pnlPrivate As New ucLicensePrivate
                pnlPrivate.frmLicense = Me
                _Panel = pnlPrivate
        End Select
        AddHandler _Panel.LicenseAction, AddressOf Panel_LicenseAction
        _Panel.Location = New Point(0, 0)
        pnlHost.Controls.Add(_Panel)
        Try
            _Panel.Initialize(Lic)
        Catch ex As Exception
            ' A key that cannot be read leaves the panel with its designer texts.
        End Try
    End Sub

    Private Shared Function IsValid(ByVal Lic As LicenseCheck.License) As Boolean
        Try
            Return Lic.IsLicenseValid()
        Catch ex As Exception
            Return False
        End Try
    End Function

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        SaveLicense()
    End Sub

    ''' <summary>
    ''' Stores the entered key as the program's licence, but only a key that LicenseCheck
    ''' accepts. The key in use unchanged just closes the dialog.
    ''' </summary>
    Private Sub SaveLicense()
        Dim key As String = txtLicense.Text.Trim
        Dim current As LicenseCheck.License = My.Application.License
        If current IsNot Nothing AndAlso key = current.LicenseKey Then
            Me.DialogResult = DialogResult.OK
            Me.Close()
            Exit Sub
        End If
        If key = "" OrElse Not IsValid(New LicenseCheck.License(key, "")) Then
            MsgBox("Ungültige Lizenznummer!", MsgBoxStyle.Exclamation)
            txtLicense.Focus()
            Exit Sub
        End If
        My.Application.SetNewLicenseKey(key, "")
        Test("SetNewLicenseKey", False)
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Panel_LicenseAction(ByVal sender As Object, ByVal e As ucLicense.LicenseEventArgs)
        Select Case e.Action
            Case ucLicense.LicenseActionEnum.Cancel, ucLicense.LicenseActionEnum.ProceedWithExisting
                Me.DialogResult = DialogResult.Cancel
                Me.Close()
            Case ucLicense.LicenseActionEnum.Save, ucLicense.LicenseActionEnum.Activate
                SaveLicense()
            Case ucLicense.LicenseActionEnum.Register
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Case ucLicense.LicenseActionEnum.BuyUpgrade
                Using f As New frmOrder
                    f.ShowDialog(Me)
                End Using
            Case ucLicense.LicenseActionEnum.DeleteLicense
                If MsgBox("Soll die Lizenz gelöscht werden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                    My.Application.DeleteLicense()
                    ShowLicense(My.Application.License)
                End If
            Case ucLicense.LicenseActionEnum.OpenWwwSolremexDe
                WebCalls.SolremexDe()
        End Select
    End Sub

    ''' <summary>
    ''' Reports a licence-related action (e.g. "Load-Settings") to the update service like
    ''' Tools.Test2. With Wait False the call runs in the background, so a slow service never holds
    ''' up the caller.
    ''' </summary>
    Friend Shared Sub Test(ByVal Zusatz As String, ByVal Wait As Boolean)
        If Wait Then
            Tools.Test2(Zusatz)
        Else
            System.Threading.ThreadPool.QueueUserWorkItem(Sub(state) Tools.Test2(Zusatz))
        End If
    End Sub

End Class
