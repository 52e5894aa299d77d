' A license user control, built on ucLicense, that shows the current license and its prices and
' turns the user's button clicks into license actions. Most buttons only call RaiseLicenseEvent
' and leave the handling to whoever listens to the base control. The order button opens an order
' form instead. Register checks the key typed into frmLicense, then checks and saves the firm
' details to My.Settings, and then builds the registration mail from those saved settings.
' Initialize must run with a license to fill the fields, the price texts and the demo button.
Imports GARDALOR.FA367.Toolbox
Imports LicenseCheck

Public Class ucLicensePrivate
    Inherits ucLicense


    ''' <summary>
    ''' Register reads the key from this form's txtLicense, so it must be set before Register runs.
    ''' </summary>
    Public Property frmLicense As frmLicense

    Private Sub btnRegister_Click(sender As Object, e As EventArgs) Handles btnFA_Bestellen.Click
        ' The order form is shown modally, and the radio button it preselects follows the running
        ' application's license type rather than the license shown in this control.
        Dim frO As New frmOrder
        ' A ZENTEREX license preselects the Forderungsmanager in the order form, and every other
        ' type preselects the Forderungsaufstellung.
        If My.Application.License.LicenseType = LicenseCheck.LicenseTypeEnum.SKFM367 Then
            frO.radFM367.Checked = True
        Else
            frO.radFA367.Checked = True
        End If
        frO.ShowDialog()

    End Sub
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        RaiseLicenseEvent(LicenseActionEnum.ProceedWithExisting)
    End Sub

    ''' <summary>
    ''' The text is built only from My.Settings, not from the text boxes, so firm details must
    ''' already be saved for the mail to carry current values.
    ''' </summary>
    Public Shared Sub SendeRegisterMail()

        Dim s As My.MySettings = My.Settings
        '#Eingabe der Daten 
        Dim twzText As String = "Sehr geehrte Damen und Herren, ;;"
        twzText &= "(bitte unzutreffendes löschen bzw. fehlende Werte ergänzen);;"
        twzText &= "A.) hiermit bestellen wir 1 / 2 / 3 / 4 / 5   ;"
        twzText &= "Lizenzen ihrer Forderungsaufstellung zum Preis von je 177,- Euro zuzügl Mwst (brutto 210,63 EUR);"
        twzText &= "Bitte senden Sie uns einen kostenpflichtigen Lizenzschlüssels der Forderungsaufstellung mit Rechnung als PDF an diese Absenderadresse für die Kanzlei;;"
        twzText &= "B.) wir benötigen noch etwas Zeit zum Testen Ihrer Forderungsaufstellung.;"
        twzText &= "Ich bitte um Zusendung eines neuen DEMO-Lizenzschlüssels der Forderungsaufstellung für ;;"
        twzText &= "Kanzlei: " & s.RA_NAME & ";"
        twzText &= "Zusatz:" & s.RA_Zusatz & ";"
        twzText &= "PLZ/Ort: " & s.RA_PLZ_ORT & ";"
        twzText &= "Telefon: " & s.RA_Telefon & ";"
        twzText &= "Fax: " & s.RA_Fax & ";"
        ' The Email and license lines end in a vertical tab rather than ";", so the later
        ' replacement does not turn them into line breaks.
        twzText &= "Email: " & s.RA_EMAIL & vbVerticalTab
        twzText &= "bisherige Lizenz: " & s.LicenseKey & vbVerticalTab
        twzText &= "aktuelle Version: " & My.Application.Info.Version.ToString

        ' Writing with append False replaces any earlier file of the same name in My Documents,
        ' and the file keeps the raw ";" separators because it is written before the replacement.
        Dim FileName As String = Toolbox.Tools.ValidFileName(s.RA_NAME) & "_Register.txt"

        Dim filePath As String = IO.Path.Combine(
            System.Environment.GetFolderPath(
            System.Environment.SpecialFolder.MyDocuments), FileName)

        Using writer As New IO.StreamWriter(filePath, False, System.Text.Encoding.UTF8)
            writer.WriteLine(twzText)
        End Using

        ' Each ";" becomes the URL-encoded line feed %0A, so ";;" gives an empty line; for example
        ' "Fax: 123;" becomes "Fax: 123%0A".
        twzText = Replace(twzText, ";", "%0A")
        twzText &= "%0A%0AMit freundlichen Grüßen%0A%0A" & "<Bitte Ihren Namen eintragen>"

        Process.Start("mailto: it@softwarehaus.example?subject=Registrierung Forderungsaufstellung&body=" & twzText & "&attachment=\" & filePath & "\")
        ' Lets pending window messages run after the mail client has been started.
        My.Application.DoEvents()
        s = Nothing

    End Sub

  
    ''' <summary>
    ''' The steps run in this order because SendeRegisterMail reads the settings that
    ''' SpeichernFirmierung has just saved; with an invalid key or a missing required field, nothing
    ''' is saved and no event is raised.
    ''' </summary>
    Private Sub Register()

        'Lizenz Prüfen 
        Dim L As New LicenseCheck.License(Me.frmLicense.txtLicense.Text, "")
        If L.IsLicenseValid Then

            'Firmierung prüfen  
            If Not CheckPflichtfelder() Then
                Exit Sub
            End If

            'Firmierung speichern  
            SpeichernFirmierung()

            'Mail schreiben 
            SendeRegisterMail()
            RaiseLicenseEvent(ucLicense.LicenseActionEnum.Register)
        Else
            MsgBox("Ungültige Lizenznummer!")
        End If

    End Sub

    Private Sub SpeichernFirmierung()
        Dim Settings As My.MySettings = My.Settings

        Settings.RA_EMAIL = txtEmail.Text
        Settings.RA_Fax = txtFax.Text
        Settings.RA_NAME = txtName.Text
        Settings.RA_PLZ_ORT = txtOrt.Text
        Settings.RA_Strasse = txtStrasse.Text
        Settings.RA_Telefon = txtTelefon.Text
        ' The Firma box is stored as RA_Zusatz, which the mail prints after "Zusatz:".
        Settings.RA_Zusatz = txtFirma.Text
        Settings = Nothing

        ' Only the local reference was cleared, so the values set above are still persisted here.
        My.Settings.Save()
    End Sub

    ''' <summary>
    ''' Checks run top-down and only the first failing field gets the focus. Name, Firma, Strasse
    ''' and Ort need at least 2 trimmed characters, and Telefon needs 8, so "030 1234" passes while
    ''' "0301234" fails.
    ''' </summary>
    Private Function CheckPflichtfelder() As Boolean
        Dim ctrInvalid As Control = Nothing
        If txtName.Text.Trim.Length <= 1 Then
            ctrInvalid = txtName
        ElseIf txtFirma.Text.Trim.Length <= 1 Then
            ctrInvalid = txtFirma
        ElseIf txtStrasse.Text.Trim.Length <= 1 Then
            ctrInvalid = txtStrasse
        ElseIf txtOrt.Text.Trim.Length < 2 Then
            ctrInvalid = txtOrt
        ElseIf txtTelefon.Text.Trim.Length < 8 Then
            ctrInvalid = txtTelefon
        ElseIf Not Toolbox.Tools.IsValidEMail(txtEmail.Text) Then
            ctrInvalid = txtEmail
        Else
            Return True
        End If
        Messaging.ShowMsgBox("Bitte füllen Sie die Pflichtfelder vollständig und korrekt aus!", MessageBoxButtons.OK, MessageBoxIcon.Information)
        ctrInvalid.Focus()
        Return False
    End Function

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        RaiseLicenseEvent(ucLicense.LicenseActionEnum.OpenWwwSolremexDe)
    End Sub

    Friend Overrides Sub Initialize(Lic As LicenseCheck.License)

        MyBase.Initialize(Lic)

        ' Without an evaluation date, the four boxes keep whatever text they already hold.
        If Lic.EvalDate IsNot Nothing Then
            Me.txtDatum.Text = Format(Lic.EvalDate.Value, "dd.MM.yyyy")
            Me.txtLizenzTyp.Text = Lic.LicenseType.ToString
            Me.txtLizenzVersion.Text = Lic.LicenseVersion.ToString
            Me.txtMaxBenutzer.Text = Lic.MaxActiveUsers.ToString
        End If

        Try
            Dim txt As String = "Bestellen Sie eine Voll-Lizenz der Forderungsaufstellung für EINMALIG nur {0},- Euro netto oder den Forderungsmanager für einmalig nur {1},- Euro pro Lizenz. KEINE versteckten Folgekosten!"
            ' AktuellerPreisInEuro
            lblPreisText.Text = String.Format(txt, My.Application.AktuellerPreisInEuro(False), My.Application.AktuellerPreisInEuro(True))

            ' The "&" before "bestellen" makes B the keyboard mnemonic of the button.
            Me.btnFA_Bestellen.Text = String.Format("Vollizenz für EINMALIG nur {0},- Euro &bestellen", My.Application.AktuellerPreisInEuro(False))
            Me.btnForderungsmanagerBestellen.Text = String.Format("Vollizenz für EINMALIG nur {0},- Euro &bestellen", My.Application.AktuellerPreisInEuro(True))


        Catch ex As Exception

        End Try
        ' NEU 2019-09: nur bei per Werbung bekannt: Freischaltung der eigentlich verkürzten Forderungsmanger-DEMO ermöglichen 
        If Lic.LicenseType = LicenseCheck.LicenseTypeEnum.QUALALIA AndAlso Lic.LicenseVersion = LicenseCheck.LicenseVersionEnum.Demo Then
            btnDemoFM.Visible = True
        Else
            btnDemoFM.Visible = False
        End If

    End Sub

    Private Sub btnDeactivateUsers_Click(sender As Object, e As EventArgs) Handles btnDeactivateUsers.Click
        RaiseLicenseEvent(ucLicense.LicenseActionEnum.DeActivateUsers)
    End Sub

    Private Sub ucLicensePrivate_Load(sender As Object, e As EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnDemoFM_Click(sender As Object, e As EventArgs) Handles btnDemoFM.Click
        RaiseLicenseEvent(ucLicense.LicenseActionEnum.SET_FM_DEMO_License)

    End Sub
End Class
