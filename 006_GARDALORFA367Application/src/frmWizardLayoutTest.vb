' A wizard step for editing the creditor (Gläubiger) and first debtor (Schuldner) addresses in the
' head data of the session's active document. The constructor fills the combo boxes and copies the
' head data into the controls. The Load event then adapts the form to the license, and Shown swaps
' cboGläubiger over to a bound address table and writes a layout scaling report to a file.
' Choosing a creditor copies that address into the head and reloads the controls, and SaveData
' copies every control back. The shared _loadingCBOs flag keeps the combo handler quiet while
' items are rebuilt.
Imports GARDALOR.FA367.DocServer

Public Class frmWizardLayoutTest
    Private _session As Session
    ''' <summary>
    ''' While True, cboGläubiger_SelectedIndexChanged returns at once, so filling or rebinding the
    ''' combo cannot trigger the prompt or overwrite the creditor.
    ''' </summary>
    Private _loadingCBOs As Boolean = False
    Private _Adresse As Adresse
    ''' <summary>
    ''' Table bound to cboGläubiger by LoadGläubigerListe, with a Name column for display and an
    ''' Adresse column for the value.
    ''' </summary>
    Private _DTAdressen As DataTable

    ''' <summary>
    ''' Flags gives each value its own bit, so Enable can test each one with And.
    ''' </summary>
    <Flags>
    Private Enum GlaeubigerSchuldner
        Gläubiger = 1
        Schuldner = 2
    End Enum

    Public Sub New(session As Session)
        _session = session
        ' The controls must exist before LoadData writes into them.
        Call Me.InitializeComponent()

        LoadData(session.ActiveDocument.Head)
    End Sub

#Region " Laden der Gui-Elemente "

    ''' <summary>
    ''' Copies one address into the creditor controls only; it is reused after a creditor is chosen
    ''' from the combo.
    ''' </summary>
    Private Sub LoadGläubiger(Adresse As Adresse)
        With Adresse
            txtName.Text = .Name
            cboAn.Text = .An
            cboLand.Text = .Land
            cboTitel.Text = .Titel
            txtName.Text = .Name
            txtName2.Text = .Name2
            txtStrasse.Text = .Strasse
            txtOrt.Text = .Ort
            txtPLZ.Text = .PLZ
            txtVorname.Text = .Vorname
            txtZusatz.Text = .Zusatz
            txtDebitor.Text = .Debitor
            txtEMail.Text = .EMail
            chkVorsteuerAbzug.Checked = .VorsteuerAbzug
            txtGesetzlicherVertreter.Text = .GesetzlicherVertreter
            txtIhrZeichen.Text = .Zeichen
            txtIBAN.Text = .IBAN
            txtKontoInhaber.Text = .KontoInhaber
        End With
    End Sub

    ''' <summary>
    ''' Only Schuldner(0) is shown and edited, so the head must hold at least one debtor.
    ''' </summary>
    Private Sub LoadData(head As Kopfdaten)
        LoadCbo()

        With head.Gläubiger
            ' When both name lines are blank, the session's default creditor is loaded into the
            ' document's head itself, not only into the form.
            If .Name.Trim = "" And .Name2.Trim = "" Then
                _session.LoadDefaultGlaeubiger(head.Gläubiger)
            End If
        End With

        LoadGläubiger(head.Gläubiger)
        With head.Schuldner(0)
            txtSchuldnerName.Text = .Name
            cboSchuldnerAn.Text = .An
            cboSchuldnerLand.Text = .Land
            cboSchuldnerTitel.Text = .Titel
            txtSchuldnerName.Text = .Name
            txtSchuldnerName2.Text = .Name2
            txtSchuldnerStrasse.Text = .Strasse
            txtSchuldnerOrt.Text = .Ort
            txtSchuldnerPLZ.Text = .PLZ
            txtSchuldnerVorname.Text = .Vorname
            txtSchuldnerZusatz.Text = .Zusatz
            txtSchuldnerDebitor.Text = .Debitor
            txtSchuldnerEMail.Text = .EMail
            chkSchuldnerVorsteuerAbzug.Checked = .VorsteuerAbzug
            txtSchuldnerGesetzlicherVertreter.Text = .GesetzlicherVertreter
            txtSchuldnerIhrZeichen.Text = .Zeichen
            txtSchuldnerIBAN.Text = .IBAN
            txtSchuldnerKontoInhaber.Text = .KontoInhaber
        End With
        CheckEnabled()
    End Sub

    ''' <summary>
    ''' Fills cboGläubiger with plain Kurzname strings and no DataSource, which is the state
    ''' SaveData checks before it writes Kurzname back.
    ''' </summary>
    Private Sub LoadCbo()
        _loadingCBOs = True
        Dim index As Integer = 0
        Dim selectedIndex As Integer = 0

        With Me.cboGläubiger
            .Items.Clear()
            Dim cl As Adresse
            For Each cl In DocServer.Configuration.Adressen.Values
                selectedIndex = .Items.Add(cl.Kurzname)
                ' The match ignores case, so "Meier" selects an entry "MEIER"; with no match,
                ' index stays 0 and the first entry is selected.
                If LCase(cl.Kurzname) = LCase(_session.ActiveDocument.Head.Gläubiger.Kurzname) Then
                    index = selectedIndex
                End If
            Next
            If .Items.Count > 0 Then
                If index < .Items.Count Then
                    .SelectedIndex = index
                End If
            End If
        End With
        Call Tools.LoadAnrede(Me.cboAn)
        Call Tools.LoadCboCountries(Me.cboLand)

        Call Tools.LoadAnrede(Me.cboSchuldnerAn)
        Call Tools.LoadCboCountries(Me.cboSchuldnerLand)

        Call Tools.LoadTitel(Me.cboTitel)
        Call Tools.LoadTitel(Me.cboSchuldnerTitel)


        ' Reset only on a normal exit; an exception in the Tools calls would leave the combo
        ' handler turned off.
        _loadingCBOs = False
    End Sub

#End Region

    Private Sub CheckEnabled()
        ' Enable is called once per flag, so each group box gets its own call.
        Enable(GlaeubigerSchuldner.Gläubiger, True)
        Enable(GlaeubigerSchuldner.Schuldner, True)
    End Sub

    Private Sub Enable(GläubigerSchuldner As GlaeubigerSchuldner, Value As Boolean)
        If (GläubigerSchuldner And GlaeubigerSchuldner.Gläubiger) > 0 Then
            grpGlaeubiger.Enabled = True
        ElseIf (GläubigerSchuldner And GlaeubigerSchuldner.Schuldner) > 0 Then
            grpSchuldner.Enabled = Value
        End If
    End Sub

    ''' <summary>
    ''' Overwrites every field of the creditor and of Schuldner(0) with the current control values,
    ''' including empty strings.
    ''' </summary>
    Public Sub SaveData()
        With _session.ActiveDocument.Head
            With .Gläubiger
                .An = cboAn.Text
                .Debitor = txtDebitor.Text
                ' Once LoadGläubigerListe has bound the table, DataSource is set and the
                ' creditor's Kurzname is left as it is; only the plain string list writes its text
                ' back.
                If cboGläubiger.DataSource Is Nothing Then
                    .Kurzname = cboGläubiger.Text
                End If
                .Land = cboLand.Text
                .Name = txtName.Text
                .Name2 = txtName2.Text
                .Zusatz = txtZusatz.Text
                .Ort = txtOrt.Text
                .PLZ = txtPLZ.Text
                .Strasse = txtStrasse.Text
                .Titel = cboTitel.Text
                .Vorname = txtVorname.Text
                .EMail = txtEMail.Text
                .VorsteuerAbzug = chkVorsteuerAbzug.Checked
                .GesetzlicherVertreter = txtGesetzlicherVertreter.Text
                .Zeichen = txtIhrZeichen.Text
                .IBAN = txtIBAN.Text
                .KontoInhaber = txtKontoInhaber.Text
            End With
            With .Schuldner(0)
                .An = cboSchuldnerAn.Text
                .Debitor = txtSchuldnerDebitor.Text
                ' The debtor's Kurzname is always set to this fixed value, whatever was loaded.
                .Kurzname = "Schuldner"
                .Land = cboSchuldnerLand.Text
                .Name = txtSchuldnerName.Text
                .Name2 = txtSchuldnerName2.Text
                .Zusatz = txtSchuldnerZusatz.Text
                .Ort = txtSchuldnerOrt.Text
                .PLZ = txtSchuldnerPLZ.Text
                .Strasse = txtSchuldnerStrasse.Text
                .Titel = cboSchuldnerTitel.Text
                .Vorname = txtSchuldnerVorname.Text
                .EMail = txtSchuldnerEMail.Text
                .VorsteuerAbzug = chkSchuldnerVorsteuerAbzug.Checked
                .GesetzlicherVertreter = txtSchuldnerGesetzlicherVertreter.Text
                .Zeichen = txtSchuldnerIhrZeichen.Text
                .IBAN = txtSchuldnerIBAN.Text
                .KontoInhaber = txtSchuldnerKontoInhaber.Text
            End With
        End With
    End Sub

    Private Sub _Form_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        ' Outside RVG the creditor combo is rebound to the full address table here, after Load,
        ' which replaces the strings that LoadCbo added.
        If My.Application.License.LicenseVersion <> Recht.Api.LicenseCheck.LicenseVersionEnum.RVG Then
            Call LoadGläubigerListe()
        Else
            txtSchuldnerVorname.Focus()
        End If
        ' Mono has no Control.DeviceDpi, so the dump cannot run there; the dialog goes on without it.
        Try
            Me.DiagnoseSkalierung()
        Catch ex As MissingMethodException
        End Try
    End Sub

    ''' <summary>
    ''' Writes a text report of the form's scaling state and control positions to a fixed file and
    ''' overwrites it on each call.
    ''' </summary>
    Private Sub DiagnoseSkalierung()
        Try
            Dim sb As New System.Text.StringBuilder

            sb.AppendLine("Zeit                     : " & Now.ToString("HH:mm:ss"))
            ' DPI der laufenden Umgebung
            sb.AppendLine("DeviceDpi                : " & Me.DeviceDpi.ToString())
            ' Font, der für Auto-Scaling relevant ist
            sb.AppendLine("Font                     : " & Me.Font.Name & " " & Me.Font.SizeInPoints.ToString("0.00") & " pt")
            sb.AppendLine("AutoScaleMode            : " & Me.AutoScaleMode.ToString())
            sb.AppendLine("AutoScaleDimensions      : " & Me.AutoScaleDimensions.Width.ToString("0.00") & " x " & Me.AutoScaleDimensions.Height.ToString("0.00"))
            sb.AppendLine("CurrentAutoScaleDimension: " & Me.CurrentAutoScaleDimensions.Width.ToString("0.00") & " x " & Me.CurrentAutoScaleDimensions.Height.ToString("0.00"))
            ' Faktor Y
            Dim factorY As Double = 0.0
            ' The check guards against dividing by zero; factorY stays 0 when no design dimensions
            ' are set. Example: design height 13 and current height 26 give 2.0000.
            If Me.AutoScaleDimensions.Height > 0 Then
                factorY = Me.CurrentAutoScaleDimensions.Height / Me.AutoScaleDimensions.Height
            End If
            sb.AppendLine("Faktor Y laut Form       : " & factorY.ToString("0.0000"))
            ' ClientSize aktuell
            sb.AppendLine("ClientSize               : " & Me.ClientSize.Width.ToString() & " x " & Me.ClientSize.Height.ToString())
            ' Erwartete Größe bei aktuellem Faktor (Designer-Höhe 679)
            sb.AppendLine("  Designer war 461 x 679 -> erwartet bei Faktor: " & CInt(679 * factorY).ToString())
            ' Soll-zu-Ist mit Originalhöhe 679
            sb.AppendLine("  tatsaechlicher Faktor Hoehe: " & (Me.ClientSize.Height / 679.0).ToString("0.0000"))
            sb.AppendLine("")
            ' Control-Positionen für Anker-Analyse
            For Each ctl As Control In Me.Controls
                ' Only top-level buttons are listed; buttons inside group boxes are not in
                ' Me.Controls.
                If TypeOf ctl Is Button Then
                    Dim btn As Button = DirectCast(ctl, Button)
                    sb.AppendLine("BUTTON " & btn.Name.PadRight(14) & " Top=" & btn.Top.ToString().PadLeft(4) & " Bottom=" & btn.Bottom.ToString().PadLeft(4) & " H=" & btn.Height.ToString().PadLeft(3) & " Anchor=" & btn.Anchor.ToString() & " Visible=" & btn.Visible.ToString())
                    sb.AppendLine("       Designer-Top war 483 -> tatsaechlicher Faktor: " & (btn.Top / 483.0).ToString("0.0000"))
                End If
            Next
            sb.AppendLine("")
            ' Tiefstes sichtbares Control (inkl. GroupBox, CheckBox, etc.)
            Dim maxBottom As Integer = 0
            Dim maxBottomName As String = ""
            ' Only direct children are checked, so a group box counts as a whole by its own bottom
            ' edge.
            For Each ctl As Control In Me.Controls
                If ctl.Visible AndAlso ctl.Bottom > maxBottom Then
                    maxBottom = ctl.Bottom
                    maxBottomName = ctl.Name
                End If
            Next
            sb.AppendLine("Tiefstes sichtbares Control: " & maxBottomName & " Bottom=" & maxBottom.ToString())
            sb.AppendLine("ClientSize.Height          : " & Me.ClientSize.Height.ToString())
            ' A positive value is how far the lowest visible control reaches below the client
            ' area, e.g. bottom 700 with client height 680 gives 20.
            sb.AppendLine("Fehlende Hoehe             : " & (maxBottom - Me.ClientSize.Height).ToString())

            System.IO.File.WriteAllText("C:\Temp\dpi-dump.txt", sb.ToString(), New System.Text.UTF8Encoding(True))
        Catch ex As Exception
            ' If the report cannot be written, the error text goes to the same file instead; a
            ' failure there is ignored so the dialog still opens.
            Try
                System.IO.File.WriteAllText("C:\Temp\dpi-dump.txt", "FEHLER: " & ex.ToString(), New System.Text.UTF8Encoding(True))
            Catch
            End Try
        End Try
    End Sub

    ''' <summary>
    ''' Only the surname is trimmed, so a first name of spaces counts as filled.
    ''' </summary>
    Private Function NameVornameLeer() As Boolean
        Return (txtName.Text.Trim = "" AndAlso txtVorname.Text = "")
    End Function

    Private Sub cboGläubiger_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboGläubiger.SelectedIndexChanged
        If (_loadingCBOs) Then
            Exit Sub
        End If
        ' Choosing the creditor the document already has does nothing; the compare ignores case.
        If _session.ActiveDocument.Head.Gläubiger.Kurzname.ToLower = cboGläubiger.Text.ToLower Then
            Exit Sub
        End If

        Dim result As MsgBoxResult

        'GARDALOR 5.8.3
        If NameVornameLeer() Then
            result = MsgBoxResult.Yes
        Else
            Dim msg = "Wollen Sie die Gläubigerdaten für " & cboGläubiger.Text & " übernehmen?"
            result = MsgBox(msg, MsgBoxStyle.YesNo)
        End If

        If result = MsgBoxResult.Yes Then
            Try
                ' SelectedValue holds an Adresse only while cboGläubiger is bound to _DTAdressen;
                ' any failure while loading is shown to the user and the controls keep their
                ' values.
                Dim Adresse As Adresse = CType(Me.cboGläubiger.SelectedValue, Adresse)
                _session.ActiveDocument.Head.Gläubiger.LoadFrom(Adresse, "")
                LoadGläubiger(_session.ActiveDocument.Head.Gläubiger)
            Catch ex As Exception
                Toolbox.Messaging.ShowError("Fehler beim Laden des Gläubigers: ", "", ex, "")
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Fills the creditor controls from the lawyer data in the application settings and clears the
    ''' fields that the settings do not cover.
    ''' </summary>
    Private Sub LoadAnwalt()
        txtIBAN.Text = ""
        txtDebitor.Text = ""
        cboAn.Text = ""
        cboTitel.Text = ""
        cboLand.Text = "D"

        txtName.Text = My.Settings.RA_NAME
        txtName2.Text = My.Settings.RA_Zusatz
        txtZusatz.Text = ""
        txtStrasse.Text = My.Settings.RA_Strasse

        txtEMail.Text = My.Settings.RA_EMAIL
        Try
            ' Assumes PLZ_ORT starts with a five-character postcode: "12345 Musterstadt" gives
            ' Left 6 = "12345 " and, after RTrim, "12345".
            txtPLZ.Text = RTrim(Microsoft.VisualBasic.Left(LTrim(My.Settings.RA_PLZ_ORT), 6))
        Catch ex As Exception
            txtPLZ.Text = ""
        End Try
        Try
            ' Mid from position 6 starts at the separator, so the same value gives " Musterstadt"
            ' and, after trimming, "Musterstadt".
            txtOrt.Text = Trim(Mid(LTrim(My.Settings.RA_PLZ_ORT), 6))
        Catch ex As Exception
            txtOrt.Text = ""
        End Try

        If My.Settings.RA_IBAN = "DE07 1234 1234 1234 1234 12" Then
            'Keine Anzeige als Default und bei RVG
        Else
            txtIBAN.Text = My.Settings.RA_IBAN
        End If
    End Sub

    Private Sub btnLoadAnwalt_Click(sender As Object, e As EventArgs) Handles btnLoadAnwalt.Click
        Call LoadAnwalt()
    End Sub

    ''' <summary>
    ''' Builds the bound creditor list in this order: the "&lt;leer&gt;" entry, the optional
    ''' _Adresse, the configured addresses and then the application's Gläubiger list.
    ''' </summary>
    Private Sub LoadGläubigerListe()
        _DTAdressen = New DataTable()
        Dim row As DataRow
        With _DTAdressen
            .Columns.Add("Name", GetType(String))
            .Columns.Add("Adresse", GetType(Adresse))

            'GARDALOR 7.0
            row = .NewRow()
            ' Choosing this entry loads an address whose name and Kurzname are "<leer>".
            Dim cl As New Adresse("Gläubiger")
            cl.Kurzname = "<leer>"
            cl.Name = "<leer>"
            row("Name") = cl.Name
            row("Adresse") = cl
            .Rows.Add(row)

            If _Adresse IsNot Nothing AndAlso Trim(_Adresse.Name) <> "" Then
                'das muss der letzte Kunde sein, den man im UI gewählt hat - allerdings ist nicht notwendig,
                'dass es der des Dokuments ist - dieser Kunde ist nicht in der Liste Configuration.Adressen
                'enthalten
                row = .NewRow()
                row("Name") = _Adresse.Name
                row("Adresse") = _Adresse
                .Rows.Add(row)
            End If

            For Each cl In DocServer.Configuration.Adressen.Values
                'GARDALOR 7.0 Realsieren Produktivbetrieb
                'GARDALOR 7.3 Demo nur noch eingebettet, aber nicht bei allen aktivieren
                If (UCase(Microsoft.VisualBasic.Left(cl.Kurzname, 4)) <> "DEMO") OrElse (My.Settings.VX27ID.ToUpper = "DEMO") Then
                    row = .NewRow()
                    row("Name") = cl.Name
                    row("Adresse") = cl
                    .Rows.Add(row)
                End If
            Next
            For Each gl As Gläubiger In My.Application.GläubigerListe
                row = .NewRow()
                row("Name") = gl.Adresse.Name
                row("Adresse") = gl.Adresse
                .Rows.Add(row)
            Next
        End With

        ' Setting DataSource can raise SelectedIndexChanged, so the flag is set before rebinding
        ' and is cleared again in Finally, even after an error.
        _loadingCBOs = True
        Try
            'GARDALOR DataSource und DisplayMember zurücksetzen (DisplayMember gemäß: https://bytes.com/topic/visual-basic-net/answers/42023-cannot-modify-displaymember-value-property-when-datasource-has-been-set)
            cboGläubiger.DataSource = Nothing
            ' Items can only be cleared once DataSource is Nothing, so these two steps must stay
            ' in this order.
            cboGläubiger.Items.Clear()

            Me.cboGläubiger.DisplayMember = "Name"
            Me.cboGläubiger.ValueMember = "Adresse"
            Me.cboGläubiger.DataSource = _DTAdressen
            Me.cboGläubiger.Refresh()

        Catch ex As Exception
            Toolbox.Messaging.ShowError("Fehler beim Laden der Gläubigerliste: ", "", ex, "")
        Finally
            _loadingCBOs = False
        End Try
    End Sub

    Private Sub btnNext_Click(sender As Object, e As EventArgs) Handles btnNext.Click
        ' Setting DialogResult on a form shown modally closes it and returns this value to the
        ' caller.
        Me.DialogResult = DialogResult.OK
    End Sub

    ''' <summary>
    ''' Übernehmen ends the wizard here: the file data get their defaults.
    ''' </summary>
    Private Sub btnApply_Click(sender As Object, e As EventArgs) Handles btnApply.Click
        Me.DialogResult = DialogResult.Yes
    End Sub

    ''' <summary>
    ''' Load runs before Shown, so the access rules and sizes set here are in place before the
    ''' scaling report measures the form.
    ''' </summary>
    Private Sub frmWizardLayoutTest_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        If My.Application.License.LicenseVersion = Recht.Api.LicenseCheck.LicenseVersionEnum.RVG Then
            ' Under RVG the creditor is always the lawyer from the settings and cannot be edited
            ' here.
            LoadAnwalt()
            'GARDALOR 7.4 Anwaltsaktivitäten separieren:
            ' In RVG gibt es nur den Anwalt, also auch kein Kombo Gläubiger
            ' Aber auch nicht die Möglichkeit, Adressdaten zu ändern
            cboGläubiger.Visible = False
            btnLoadAnwalt.Visible = False
            txtName.ReadOnly = True
            txtName2.ReadOnly = True
            txtZusatz.ReadOnly = True
            txtStrasse.ReadOnly = True
            txtPLZ.ReadOnly = True
            txtOrt.ReadOnly = True
            txtEMail.ReadOnly = True
            cboLand.Enabled = False
            Label19.Visible = False
            Label20.Visible = False
            txtDebitor.Visible = False
            txtSchuldnerDebitor.Visible = False
        Else
            cboGläubiger.Visible = True
            'GARDALOR 7.7 nicht anzeigen für bestimmte Kunden
            btnLoadAnwalt.Visible = (My.Settings.VX27ID <> "FENVODOR")
            txtName.ReadOnly = False
            txtName2.ReadOnly = False
            txtZusatz.ReadOnly = False
            txtStrasse.ReadOnly = False
            txtPLZ.ReadOnly = False
            txtOrt.ReadOnly = False
            txtEMail.ReadOnly = False
            cboLand.Enabled = True
            Label19.Visible = True
            Label20.Visible = True
            txtDebitor.Visible = True
            txtSchuldnerDebitor.Visible = True
        End If

        ' Shrinks the creditor group to end 6 pixels below its last field.
        grpGlaeubiger.Height = txtKontoInhaber.Top + txtKontoInhaber.Height + 6
        ' The form ends 50 pixels plus one button height below the debtor group, e.g. top 300,
        ' height 200 and button height 23 give 573.
        Me.Height = grpSchuldner.Top + grpSchuldner.Height + btnCancel.Height + 50
    End Sub
End Class
