' Edits one address object, or one address at a time from a list, in a dialog whose controls
' mirror the object's fields. LoadValues copies the current address into the controls. SaveData
' copies the controls back and raises the address's changed event, so edits reach the object only
' through SaveData. In list mode a combo box picks the current address, and the outgoing one is
' saved before the next is loaded. An add button appends new entries. OK saves and hides the form,
' while Cancel closes it without saving the controls.
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.Tools

Public Class frmAdresse


    Private _address As Adresse
    ''' <summary>
    ''' With no list or an empty list, a new standalone address named "Adresse" is edited and is
    ''' never added to the list. Otherwise a negative Element starts on the last entry and any other
    ''' value starts on the first. Entries are shown 1-based, so three addresses give items "1 - …"
    ''' to "3 - …".
    ''' </summary>
    Private Sub LoadList(Optional Element As Integer = 0)
        If _adrListe Is Nothing OrElse _adrListe.Count = 0 Then
            _address = New Adresse("Adresse")
            cboSchuldner.Visible = False
            LoadValues()
            Exit Sub
        End If
        Dim i = Element

        _address = _adrListe(0)
        If i < 0 Then _address = _adrListe.Last

        cboSchuldner.Visible = True
        cboSchuldner.Items.Clear()
        For j = 1 To _adrListe.Count
            cboSchuldner.Items.Add(j & " - " & _adrListe(j - 1).DisplayName())
        Next
        cboSchuldner.SelectedIndex = 0
        ' A single entry leaves nothing to switch to, so the combo is locked.
        If cboSchuldner.Items.Count = 1 Then
            cboSchuldner.Enabled = False
        Else
            cboSchuldner.Enabled = True
        End If
        LoadValues()

    End Sub

    '----------- Liste der Adressen -------------
    Private _adrListe As List(Of Adresse)

    ''' <summary>
    ''' In single-address mode there is no list, so the selector and the add button stay hidden.
    ''' </summary>
    Public Sub New(adr As Adresse)

        ' This call is required by the designer.
        InitializeComponent()

        _address = adr
        _adrListe = Nothing

        cboSchuldner.Visible = False

        btnAdd.Enabled = False
        btnAdd.Visible = False

        LoadValues()
    End Sub
    ''' <summary>
    ''' In list mode the caller's list is kept by reference, so entries added here also appear in
    ''' the caller's list.
    ''' </summary>
    Public Sub New(adrListe As List(Of Adresse))

        InitializeComponent()
        _adrListe = adrListe

        LoadList()

    End Sub

    Private Sub cboSchuldner_SelectedValueChanged(sender As Object, e As EventArgs) Handles cboSchuldner.SelectedIndexChanged
        Try
            If cboSchuldner.Enabled = True AndAlso cboSchuldner.Visible = True AndAlso _adrListe IsNot Nothing AndAlso _adrListe.Count > 0 Then
                ' The comparison is by reference, so edits are written into the outgoing address
                ' only when the selection points to a different object.
                If _address IsNot _adrListe(cboSchuldner.SelectedIndex) Then SaveData()
                _address = _adrListe(cboSchuldner.SelectedIndex)
                LoadValues()
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' True only while LoadCbo fills the three combo lists.
    ''' </summary>
    Private _loadingCBOs As Boolean
    Private Sub LoadCbo()
        _loadingCBOs = True
        Tools.LoadAnrede(cboAn)
        Tools.LoadCboCountries(cboLand)
        Tools.LoadTitel(cboTitel)
        _loadingCBOs = False
    End Sub
    Private Sub LoadValues()

        ' The combo lists are refilled on every load, before their Text is set from the address.
        LoadCbo()

        With _address
            cboAn.Text = .An
            cboTitel.Text = .Titel
            txtVorname.Text = .Vorname
            txtName.Text = .Name
            txtName2.Text = .Name2
            txtZusatz.Text = .Zusatz
            txtStrasse.Text = .Strasse
            cboLand.Text = .Land
            txtPLZ.Text = .PLZ
            txtOrt.Text = .Ort
            txtDebitor.Text = .Debitor
            txtEMail.Text = .EMail
            txtIhrZeichen.Text = .Zeichen
            chkVorsteuerAbzug.Checked = .VorsteuerAbzug
            txtIBAN.Text = .IBAN
            txtKontoInhaber.Text = .KontoInhaber
            txtGesetzlicherVertreter.Text = .GesetzlicherVertreter
        End With

    End Sub
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = DialogResult.OK
        SaveData()
        ' Hide rather than Close keeps the form and its addresses available to the caller.
        Me.Hide()

    End Sub

    Private Sub SaveData()
        With _address
            .An = cboAn.Text
            .Titel = cboTitel.Text
            .Vorname = txtVorname.Text
            .Name = txtName.Text
            .Name2 = txtName2.Text
            .Zusatz = txtZusatz.Text
            .Strasse = txtStrasse.Text
            .Land = cboLand.Text
            .PLZ = txtPLZ.Text
            .Ort = txtOrt.Text
            .Debitor = txtDebitor.Text
            .EMail = txtEMail.Text
            .VorsteuerAbzug = chkVorsteuerAbzug.Checked
            .Zeichen = txtIhrZeichen.Text
            .GesetzlicherVertreter = txtGesetzlicherVertreter.Text
            .KontoInhaber = txtKontoInhaber.Text
            .IBAN = txtIBAN.Text
            .RaiseEventChanged()
        End With

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Control edits not yet saved are discarded, but addresses already saved by switching
        ' entries keep those changes.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub

    Private Sub btnStandardGlaeubiger_Click(sender As Object, e As EventArgs) Handles btnStandardGlaeubiger.Click
        ' This overwrites the current address object directly, and any unsaved control edits are
        ' lost when LoadValues refreshes the controls.
        _address.LoadFrom(Configuration.DefaultGläubiger, "")
        LoadValues()

    End Sub

    Private Sub frmAdresse_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' The default-creditor button appears only when the VX27ID setting is "FENVODOR" in any letter
        ' case and the address element is "Gläubiger". This is decided on Shown, so it overrides
        ' whatever the constructor left.
        If My.Settings.VX27ID.ToUpper = "FENVODOR" AndAlso _address.getXmlElementName = "Gläubiger" Then
            Me.btnStandardGlaeubiger.Enabled = True
            btnStandardGlaeubiger.Visible = True
        Else
            btnStandardGlaeubiger.Enabled = False
            btnStandardGlaeubiger.Visible = False
        End If
    End Sub

    Private Sub btnAdd_Click(sender As Object, e As EventArgs) Handles btnAdd.Click
        If _adrListe Is Nothing Then Exit Sub
        ' An empty list first gets a placeholder so the new entry can copy the XML element name of
        ' the first item. The new address is then appended and selected, and its number is the new
        ' count, e.g. 4 after three entries.
        If _adrListe.Count = 0 Then _adrListe.Add(New Adresse("Adresse"))
        _address = New Adresse(_adrListe(0).getXmlElementName())
        _adrListe.Add((_address))
        cboSchuldner.Items.Add(_adrListe.Count & " - " & _address.DisplayName())
        cboSchuldner.Enabled = True
        cboSchuldner.SelectedIndex = cboSchuldner.Items.Count - 1

        LoadValues()


    End Sub

    Private Sub txtKontoInhaber_TextChanged(sender As Object, e As EventArgs) Handles txtKontoInhaber.TextChanged
    End Sub
End Class
