<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLicensePrivate
    Inherits GARDALOR.FA367.Application.ucLicense

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtMaxBenutzer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLizenzVersion = New System.Windows.Forms.TextBox()
        Me.txtLizenzTyp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtFirma = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.txtFax = New System.Windows.Forms.TextBox()
        Me.txtMobil = New System.Windows.Forms.TextBox()
        Me.txtTelefon = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.btnDeactivateUsers = New System.Windows.Forms.Button()
        Me.btnFA_Bestellen = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.lblTooManyUsers = New System.Windows.Forms.Label()
        Me.lblPreisText = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkLabelURL4 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelMailTo = New System.Windows.Forms.LinkLabel()
        Me.LinkLabelCallTo = New System.Windows.Forms.LinkLabel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnForderungsmanagerBestellen = New System.Windows.Forms.Button()
        Me.btnDemoFM = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SuspendLayout()
        '
        'txtMaxBenutzer
        '
        Me.txtMaxBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxBenutzer.Location = New System.Drawing.Point(446, 34)
        Me.txtMaxBenutzer.Name = "txtMaxBenutzer"
        Me.txtMaxBenutzer.ReadOnly = True
        Me.txtMaxBenutzer.Size = New System.Drawing.Size(92, 20)
        Me.txtMaxBenutzer.TabIndex = 170
        Me.txtMaxBenutzer.Visible = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(320, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 169
        Me.Label8.Text = "Max. Benutzer-Anzahl"
        Me.Label8.Visible = False
        '
        'txtLizenzVersion
        '
        Me.txtLizenzVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzVersion.Location = New System.Drawing.Point(446, 10)
        Me.txtLizenzVersion.Name = "txtLizenzVersion"
        Me.txtLizenzVersion.ReadOnly = True
        Me.txtLizenzVersion.Size = New System.Drawing.Size(148, 20)
        Me.txtLizenzVersion.TabIndex = 168
        Me.txtLizenzVersion.Text = "Private"
        '
        'txtLizenzTyp
        '
        Me.txtLizenzTyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzTyp.Location = New System.Drawing.Point(190, 7)
        Me.txtLizenzTyp.Name = "txtLizenzTyp"
        Me.txtLizenzTyp.ReadOnly = True
        Me.txtLizenzTyp.Size = New System.Drawing.Size(107, 20)
        Me.txtLizenzTyp.TabIndex = 167
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 166
        Me.Label6.Text = "Lizenz-Version:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(15, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(130, 13)
        Me.Label1.TabIndex = 165
        Me.Label1.Text = "Gespeicherter Lizenz-Typ:"
        '
        'txtDatum
        '
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatum.Location = New System.Drawing.Point(190, 34)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(107, 20)
        Me.txtDatum.TabIndex = 164
        Me.txtDatum.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 38)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(164, 13)
        Me.Label9.TabIndex = 163
        Me.Label9.Text = "Lizenz ohne Aktivierung gültig bis"
        Me.Label9.Visible = False
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(1005, 254)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(60, 13)
        Me.Label20.TabIndex = 162
        Me.Label20.Text = "* Pflichtfeld"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(1005, 187)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(54, 13)
        Me.Label18.TabIndex = 159
        Me.Label18.Text = "Zusatz *"
        '
        'txtFirma
        '
        Me.txtFirma.BackColor = System.Drawing.SystemColors.Info
        Me.txtFirma.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFirma.Location = New System.Drawing.Point(1074, 183)
        Me.txtFirma.Name = "txtFirma"
        Me.txtFirma.Size = New System.Drawing.Size(290, 20)
        Me.txtFirma.TabIndex = 141
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(1005, 211)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(53, 13)
        Me.Label11.TabIndex = 158
        Me.Label11.Text = "Straße *"
        '
        'txtStrasse
        '
        Me.txtStrasse.BackColor = System.Drawing.SystemColors.Info
        Me.txtStrasse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtStrasse.Location = New System.Drawing.Point(1074, 207)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(290, 20)
        Me.txtStrasse.TabIndex = 142
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(1389, 233)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(51, 13)
        Me.Label12.TabIndex = 153
        Me.Label12.Text = "E-Mail *"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1389, 211)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(24, 13)
        Me.Label13.TabIndex = 151
        Me.Label13.Text = "Fax"
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label14.Location = New System.Drawing.Point(1389, 187)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 149
        Me.Label14.Text = "Mobil"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(1389, 164)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(59, 13)
        Me.Label15.TabIndex = 147
        Me.Label15.Text = "Telefon *"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1005, 233)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(70, 13)
        Me.Label16.TabIndex = 152
        Me.Label16.Text = "PLZ / Ort *"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(1005, 164)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(57, 13)
        Me.Label17.TabIndex = 151
        Me.Label17.Text = "Kanzlei *"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.Location = New System.Drawing.Point(1005, 141)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(47, 13)
        Me.Label19.TabIndex = 150
        Me.Label19.Text = "Besteller"
        '
        'txtEmail
        '
        Me.txtEmail.BackColor = System.Drawing.SystemColors.Info
        Me.txtEmail.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtEmail.Location = New System.Drawing.Point(1452, 229)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(290, 20)
        Me.txtEmail.TabIndex = 154
        '
        'txtFax
        '
        Me.txtFax.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFax.Location = New System.Drawing.Point(1452, 207)
        Me.txtFax.Name = "txtFax"
        Me.txtFax.Size = New System.Drawing.Size(290, 20)
        Me.txtFax.TabIndex = 152
        '
        'txtMobil
        '
        Me.txtMobil.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMobil.Location = New System.Drawing.Point(1452, 183)
        Me.txtMobil.Name = "txtMobil"
        Me.txtMobil.Size = New System.Drawing.Size(290, 20)
        Me.txtMobil.TabIndex = 150
        '
        'txtTelefon
        '
        Me.txtTelefon.BackColor = System.Drawing.SystemColors.Info
        Me.txtTelefon.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtTelefon.Location = New System.Drawing.Point(1452, 160)
        Me.txtTelefon.Name = "txtTelefon"
        Me.txtTelefon.Size = New System.Drawing.Size(290, 20)
        Me.txtTelefon.TabIndex = 148
        '
        'txtOrt
        '
        Me.txtOrt.BackColor = System.Drawing.SystemColors.Info
        Me.txtOrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtOrt.Location = New System.Drawing.Point(1074, 229)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(290, 20)
        Me.txtOrt.TabIndex = 144
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.SystemColors.Info
        Me.txtName.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtName.Location = New System.Drawing.Point(1074, 160)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(290, 20)
        Me.txtName.TabIndex = 140
        '
        'txtVorname
        '
        Me.txtVorname.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVorname.Location = New System.Drawing.Point(1074, 137)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(290, 20)
        Me.txtVorname.TabIndex = 139
        '
        'btnDeactivateUsers
        '
        Me.btnDeactivateUsers.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeactivateUsers.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnDeactivateUsers.FlatAppearance.BorderSize = 0
        Me.btnDeactivateUsers.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnDeactivateUsers.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDeactivateUsers.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDeactivateUsers.ForeColor = System.Drawing.Color.White
        Me.btnDeactivateUsers.Location = New System.Drawing.Point(717, 38)
        Me.btnDeactivateUsers.Name = "btnDeactivateUsers"
        Me.btnDeactivateUsers.Size = New System.Drawing.Size(123, 23)
        Me.btnDeactivateUsers.TabIndex = 134
        Me.btnDeactivateUsers.Text = "Benutzer deaktivieren"
        Me.btnDeactivateUsers.UseVisualStyleBackColor = False
        Me.btnDeactivateUsers.Visible = False
        '
        'btnFA_Bestellen
        '
        Me.btnFA_Bestellen.BackColor = System.Drawing.Color.GreenYellow
        Me.btnFA_Bestellen.FlatAppearance.BorderSize = 0
        Me.btnFA_Bestellen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnFA_Bestellen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnFA_Bestellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnFA_Bestellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnFA_Bestellen.ForeColor = System.Drawing.Color.Brown
        Me.btnFA_Bestellen.Location = New System.Drawing.Point(113, 149)
        Me.btnFA_Bestellen.Name = "btnFA_Bestellen"
        Me.btnFA_Bestellen.Size = New System.Drawing.Size(547, 41)
        Me.btnFA_Bestellen.TabIndex = 133
        Me.btnFA_Bestellen.Text = "Vollizenz Forderungsaufstellung für EINMALIG nur 177,- Euro &bestellen "
        Me.btnFA_Bestellen.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(484, 354)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(356, 27)
        Me.btnCancel.TabIndex = 132
        Me.btnCancel.Text = "mit &DEMO-Lizenz fortfahren"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(9, 356)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Weitere Infos unter:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(110, 356)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(104, 13)
        Me.LinkLabel1.TabIndex = 129
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "http://www.softwarehaus.example"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(155, 257)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(505, 18)
        Me.Label7.TabIndex = 128
        Me.Label7.Text = "Bei Fragen erreichen Sie uns auch unter: "
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblTooManyUsers
        '
        Me.lblTooManyUsers.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTooManyUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTooManyUsers.ForeColor = System.Drawing.Color.Red
        Me.lblTooManyUsers.Location = New System.Drawing.Point(30, 64)
        Me.lblTooManyUsers.Name = "lblTooManyUsers"
        Me.lblTooManyUsers.Size = New System.Drawing.Size(790, 18)
        Me.lblTooManyUsers.TabIndex = 182
        Me.lblTooManyUsers.Text = "Die Anzahl der Benutzer in der Datenbank ist größer als Ihre Lizenz zulässt. Bitte" &
    " wählen Sie ""Benutzer deaktivieren"" um fortfahren zu können."
        Me.lblTooManyUsers.Visible = False
        '
        'lblPreisText
        '
        Me.lblPreisText.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblPreisText.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblPreisText.ForeColor = System.Drawing.Color.Green
        Me.lblPreisText.Location = New System.Drawing.Point(36, 105)
        Me.lblPreisText.Name = "lblPreisText"
        Me.lblPreisText.Size = New System.Drawing.Size(785, 32)
        Me.lblPreisText.TabIndex = 183
        Me.lblPreisText.Text = "Bestellen Sie eine Voll-Lizenz der Forderungsaufstellung für EINMALIG nur [0},- E" &
    "uro netto oder den Forderungsmanager für einmalig nur {1},- Euro pro Lizenz. KEI" &
    "NE versteckten Folgekosten!"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(152, 284)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 16)
        Me.Label2.TabIndex = 187
        Me.Label2.Text = "E-Mail:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(152, 304)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(54, 16)
        Me.Label3.TabIndex = 186
        Me.Label3.Text = "Internet:"
        '
        'LinkLabelURL4
        '
        Me.LinkLabelURL4.AutoSize = True
        Me.LinkLabelURL4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelURL4.Location = New System.Drawing.Point(207, 312)
        Me.LinkLabelURL4.Name = "LinkLabelURL4"
        Me.LinkLabelURL4.Size = New System.Drawing.Size(89, 16)
        Me.LinkLabelURL4.TabIndex = 185
        Me.LinkLabelURL4.TabStop = True
        Me.LinkLabelURL4.Text = "www.softwarehaus.example"
        '
        'LinkLabelMailTo
        '
        Me.LinkLabelMailTo.AutoSize = True
        Me.LinkLabelMailTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelMailTo.Location = New System.Drawing.Point(207, 292)
        Me.LinkLabelMailTo.Name = "LinkLabelMailTo"
        Me.LinkLabelMailTo.Size = New System.Drawing.Size(79, 16)
        Me.LinkLabelMailTo.TabIndex = 184
        Me.LinkLabelMailTo.TabStop = True
        Me.LinkLabelMailTo.Text = "it@softwarehaus.example"
        '
        'LinkLabelCallTo
        '
        Me.LinkLabelCallTo.AutoSize = True
        Me.LinkLabelCallTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabelCallTo.Location = New System.Drawing.Point(533, 312)
        Me.LinkLabelCallTo.Name = "LinkLabelCallTo"
        Me.LinkLabelCallTo.Size = New System.Drawing.Size(126, 16)
        Me.LinkLabelCallTo.TabIndex = 188
        Me.LinkLabelCallTo.TabStop = True
        Me.LinkLabelCallTo.Text = "+49 (30) 555 01 234"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(478, 292)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(182, 16)
        Me.Label4.TabIndex = 189
        Me.Label4.Text = "Anrufen (z.B. über Skype)"
        '
        'btnForderungsmanagerBestellen
        '
        Me.btnForderungsmanagerBestellen.BackColor = System.Drawing.Color.GreenYellow
        Me.btnForderungsmanagerBestellen.FlatAppearance.BorderSize = 0
        Me.btnForderungsmanagerBestellen.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnForderungsmanagerBestellen.FlatAppearance.MouseOverBackColor = System.Drawing.Color.SkyBlue
        Me.btnForderungsmanagerBestellen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnForderungsmanagerBestellen.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnForderungsmanagerBestellen.ForeColor = System.Drawing.Color.Brown
        Me.btnForderungsmanagerBestellen.Location = New System.Drawing.Point(113, 196)
        Me.btnForderungsmanagerBestellen.Name = "btnForderungsmanagerBestellen"
        Me.btnForderungsmanagerBestellen.Size = New System.Drawing.Size(547, 41)
        Me.btnForderungsmanagerBestellen.TabIndex = 190
        Me.btnForderungsmanagerBestellen.Text = "Vollizenz Forderungs-Manager für EINMALIG nur 189,- Euro &bestellen "
        Me.btnForderungsmanagerBestellen.UseVisualStyleBackColor = False
        '
        'btnDemoFM
        '
        Me.btnDemoFM.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDemoFM.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnDemoFM.FlatAppearance.BorderSize = 0
        Me.btnDemoFM.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnDemoFM.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnDemoFM.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnDemoFM.ForeColor = System.Drawing.Color.White
        Me.btnDemoFM.Location = New System.Drawing.Point(638, 10)
        Me.btnDemoFM.Name = "btnDemoFM"
        Me.btnDemoFM.Size = New System.Drawing.Size(202, 23)
        Me.btnDemoFM.TabIndex = 191
        Me.btnDemoFM.Text = "DEMO-Lizenz ""Forderungsmanager"""
        Me.ToolTip1.SetToolTip(Me.btnDemoFM, "Trägt eine DEMO-Lizenz des Forderungsmanagers ein. Dadurch werden die DEMO-Funkti" &
        "onen des Forderungsmanagers aktiviert, nachdem Sie die Software NEU GESTARTET h" &
        "aben.")
        Me.btnDemoFM.UseVisualStyleBackColor = False
        '
        'ucLicensePrivate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Info
        Me.Controls.Add(Me.btnDemoFM)
        Me.Controls.Add(Me.btnForderungsmanagerBestellen)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LinkLabelURL4)
        Me.Controls.Add(Me.LinkLabelMailTo)
        Me.Controls.Add(Me.LinkLabelCallTo)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.lblPreisText)
        Me.Controls.Add(Me.lblTooManyUsers)
        Me.Controls.Add(Me.txtMaxBenutzer)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLizenzVersion)
        Me.Controls.Add(Me.txtLizenzTyp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label20)
        Me.Controls.Add(Me.Label18)
        Me.Controls.Add(Me.txtFirma)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.txtStrasse)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label16)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.Label19)
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.txtFax)
        Me.Controls.Add(Me.txtMobil)
        Me.Controls.Add(Me.txtTelefon)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.txtVorname)
        Me.Controls.Add(Me.btnDeactivateUsers)
        Me.Controls.Add(Me.btnFA_Bestellen)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label7)
        Me.Name = "ucLicensePrivate"
        Me.Size = New System.Drawing.Size(853, 391)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label20 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents txtFirma As TextBox
    Friend WithEvents Label11 As Label
    Friend WithEvents txtStrasse As TextBox
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label19 As Label
    Friend WithEvents txtEmail As TextBox
    Friend WithEvents txtFax As TextBox
    Friend WithEvents txtMobil As TextBox
    Friend WithEvents txtTelefon As TextBox
    Friend WithEvents txtOrt As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents txtVorname As TextBox
    Friend WithEvents btnDeactivateUsers As Button
    Friend WithEvents btnFA_Bestellen As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label7 As Label
    Friend WithEvents txtMaxBenutzer As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtLizenzVersion As TextBox
    Friend WithEvents txtLizenzTyp As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtDatum As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents lblTooManyUsers As Label
    Friend WithEvents lblPreisText As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents LinkLabelURL4 As LinkLabel
    Friend WithEvents LinkLabelMailTo As LinkLabel
    Friend WithEvents LinkLabelCallTo As LinkLabel
    Friend WithEvents Label4 As Label
    Friend WithEvents btnForderungsmanagerBestellen As Button
    Friend WithEvents btnDemoFM As Button
    Friend WithEvents ToolTip1 As ToolTip
End Class
