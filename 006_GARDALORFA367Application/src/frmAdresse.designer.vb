<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmAdresse
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmAdresse))
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.lblAdresse = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboTitel = New System.Windows.Forms.ComboBox()
        Me.cboAn = New System.Windows.Forms.ComboBox()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.cboLand = New System.Windows.Forms.ComboBox()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtDebitor = New System.Windows.Forms.TextBox()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.btnStandardGlaeubiger = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.txtZusatz = New System.Windows.Forms.TextBox()
        Me.txtGesetzlicherVertreter = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtIhrZeichen = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.chkVorsteuerAbzug = New System.Windows.Forms.CheckBox()
        Me.cboSchuldner = New System.Windows.Forms.ComboBox()
        Me.btnAdd = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.txtKontoInhaber = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = My.Resources.Resources.block_24
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(359, 363)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(112, 33)
        Me.btnCancel.TabIndex = 34
        Me.btnCancel.Text = "    Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Image = My.Resources.Resources.Haekchen24
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(242, 363)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(113, 33)
        Me.btnOK.TabIndex = 33
        Me.btnOK.Text = "  OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'lblAdresse
        '
        Me.lblAdresse.AutoSize = True
        Me.lblAdresse.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAdresse.Location = New System.Drawing.Point(13, 13)
        Me.lblAdresse.Name = "lblAdresse"
        Me.lblAdresse.Size = New System.Drawing.Size(195, 13)
        Me.lblAdresse.TabIndex = 0
        Me.lblAdresse.Text = "Adresse des Schuldners erfassen"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 102)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "&Vorname"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(13, 79)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "&An"
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(331, 79)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "&Titel"
        '
        'cboTitel
        '
        Me.cboTitel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboTitel.FormattingEnabled = True
        Me.cboTitel.Items.AddRange(New Object() {"Dr.", "Prof.", "Prof. Dr."})
        Me.cboTitel.Location = New System.Drawing.Point(364, 76)
        Me.cboTitel.Name = "cboTitel"
        Me.cboTitel.Size = New System.Drawing.Size(107, 21)
        Me.cboTitel.TabIndex = 4
        '
        'cboAn
        '
        Me.cboAn.FormattingEnabled = True
        Me.cboAn.Items.AddRange(New Object() {"Herr", "Frau", "Firma"})
        Me.cboAn.Location = New System.Drawing.Point(90, 76)
        Me.cboAn.Name = "cboAn"
        Me.cboAn.Size = New System.Drawing.Size(106, 21)
        Me.cboAn.TabIndex = 2
        '
        'txtVorname
        '
        Me.txtVorname.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtVorname.Location = New System.Drawing.Point(90, 100)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(381, 20)
        Me.txtVorname.TabIndex = 6
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(13, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "&Name"
        '
        'txtName
        '
        Me.txtName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName.Location = New System.Drawing.Point(90, 123)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(381, 20)
        Me.txtName.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 194)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "&Strasse"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(13, 219)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "&Land"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(141, 219)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "&PLZ"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(233, 219)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "&Ort"
        '
        'txtStrasse
        '
        Me.txtStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtStrasse.Location = New System.Drawing.Point(90, 193)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(381, 20)
        Me.txtStrasse.TabIndex = 13
        '
        'cboLand
        '
        Me.cboLand.FormattingEnabled = True
        Me.cboLand.Location = New System.Drawing.Point(90, 217)
        Me.cboLand.Name = "cboLand"
        Me.cboLand.Size = New System.Drawing.Size(41, 21)
        Me.cboLand.TabIndex = 15
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(170, 217)
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(53, 20)
        Me.txtPLZ.TabIndex = 17
        '
        'txtOrt
        '
        Me.txtOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtOrt.Location = New System.Drawing.Point(259, 217)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(211, 20)
        Me.txtOrt.TabIndex = 19
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(13, 243)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(41, 13)
        Me.Label10.TabIndex = 20
        Me.Label10.Text = "&Debitor"
        '
        'txtDebitor
        '
        Me.txtDebitor.Location = New System.Drawing.Point(90, 241)
        Me.txtDebitor.Name = "txtDebitor"
        Me.txtDebitor.Size = New System.Drawing.Size(100, 20)
        Me.txtDebitor.TabIndex = 21
        '
        'txtName2
        '
        Me.txtName2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtName2.Location = New System.Drawing.Point(90, 146)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(381, 20)
        Me.txtName2.TabIndex = 9
        '
        'btnStandardGlaeubiger
        '
        Me.btnStandardGlaeubiger.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnStandardGlaeubiger.Image = My.Resources.Resources.id
        Me.btnStandardGlaeubiger.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnStandardGlaeubiger.Location = New System.Drawing.Point(13, 364)
        Me.btnStandardGlaeubiger.Name = "btnStandardGlaeubiger"
        Me.btnStandardGlaeubiger.Size = New System.Drawing.Size(180, 33)
        Me.btnStandardGlaeubiger.TabIndex = 29
        Me.btnStandardGlaeubiger.Text = "Standard-Gläubiger laden"
        Me.btnStandardGlaeubiger.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnStandardGlaeubiger.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(259, 241)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(211, 20)
        Me.txtEMail.TabIndex = 23
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(221, 243)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(33, 13)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "&EMail"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(13, 171)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "&Zusatz"
        '
        'txtZusatz
        '
        Me.txtZusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtZusatz.Location = New System.Drawing.Point(90, 169)
        Me.txtZusatz.Name = "txtZusatz"
        Me.txtZusatz.Size = New System.Drawing.Size(381, 20)
        Me.txtZusatz.TabIndex = 11
        '
        'txtGesetzlicherVertreter
        '
        Me.txtGesetzlicherVertreter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGesetzlicherVertreter.Location = New System.Drawing.Point(90, 288)
        Me.txtGesetzlicherVertreter.Name = "txtGesetzlicherVertreter"
        Me.txtGesetzlicherVertreter.Size = New System.Drawing.Size(381, 20)
        Me.txtGesetzlicherVertreter.TabIndex = 28
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(13, 290)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(71, 13)
        Me.Label12.TabIndex = 27
        Me.Label12.Text = "&gesetzl. Vertr."
        '
        'txtIhrZeichen
        '
        Me.txtIhrZeichen.Location = New System.Drawing.Point(90, 265)
        Me.txtIhrZeichen.Name = "txtIhrZeichen"
        Me.txtIhrZeichen.Size = New System.Drawing.Size(133, 20)
        Me.txtIhrZeichen.TabIndex = 25
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(13, 267)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(61, 13)
        Me.Label13.TabIndex = 24
        Me.Label13.Text = "Ihr &Zeichen"
        '
        'chkVorsteuerAbzug
        '
        Me.chkVorsteuerAbzug.AutoSize = True
        Me.chkVorsteuerAbzug.Location = New System.Drawing.Point(259, 265)
        Me.chkVorsteuerAbzug.Margin = New System.Windows.Forms.Padding(2)
        Me.chkVorsteuerAbzug.Name = "chkVorsteuerAbzug"
        Me.chkVorsteuerAbzug.Size = New System.Drawing.Size(100, 17)
        Me.chkVorsteuerAbzug.TabIndex = 26
        Me.chkVorsteuerAbzug.Text = "V&orsteuerabzug"
        Me.chkVorsteuerAbzug.UseVisualStyleBackColor = True
        '
        'cboSchuldner
        '
        Me.cboSchuldner.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboSchuldner.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboSchuldner.FormattingEnabled = True
        Me.cboSchuldner.Items.AddRange(New Object() {"Dr.", "Prof.", "Prof. Dr."})
        Me.cboSchuldner.Location = New System.Drawing.Point(16, 35)
        Me.cboSchuldner.Name = "cboSchuldner"
        Me.cboSchuldner.Size = New System.Drawing.Size(455, 21)
        Me.cboSchuldner.TabIndex = 32
        '
        'btnAdd
        '
        Me.btnAdd.ImageOptions.Image = CType(resources.GetObject("btnAdd.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAdd.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnAdd.Location = New System.Drawing.Point(447, 12)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(24, 24)
        Me.btnAdd.TabIndex = 33
        Me.btnAdd.ToolTip = "Schuldner hinzufügen"
        Me.btnAdd.Visible = False
        '
        'btnDel
        '
        Me.btnDel.ImageOptions.Image = My.Resources.Resources.delete_16x16
        Me.btnDel.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnDel.Location = New System.Drawing.Point(416, 13)
        Me.btnDel.Name = "btnDel"
        Me.btnDel.Size = New System.Drawing.Size(27, 23)
        Me.btnDel.TabIndex = 34
        Me.btnDel.ToolTip = "Aktuellen Schuldner löschen"
        Me.btnDel.Visible = False
        '
        'txtIBAN
        '
        Me.txtIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIBAN.Location = New System.Drawing.Point(90, 311)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(381, 20)
        Me.txtIBAN.TabIndex = 30
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(13, 313)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 29
        Me.Label14.Text = "&IBAN"
        '
        'txtKontoInhaber
        '
        Me.txtKontoInhaber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKontoInhaber.Location = New System.Drawing.Point(90, 334)
        Me.txtKontoInhaber.Name = "txtKontoInhaber"
        Me.txtKontoInhaber.Size = New System.Drawing.Size(381, 20)
        Me.txtKontoInhaber.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(13, 336)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "&Kontoinhaber"
        '
        'frmAdresse
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(478, 405)
        Me.Controls.Add(Me.txtKontoInhaber)
        Me.Controls.Add(Me.Label29)
        Me.Controls.Add(Me.txtIBAN)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.btnDel)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.cboSchuldner)
        Me.Controls.Add(Me.chkVorsteuerAbzug)
        Me.Controls.Add(Me.txtIhrZeichen)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.txtGesetzlicherVertreter)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.txtEMail)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnStandardGlaeubiger)
        Me.Controls.Add(Me.txtName2)
        Me.Controls.Add(Me.txtDebitor)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.txtOrt)
        Me.Controls.Add(Me.txtPLZ)
        Me.Controls.Add(Me.cboLand)
        Me.Controls.Add(Me.txtStrasse)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.txtZusatz)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtVorname)
        Me.Controls.Add(Me.cboAn)
        Me.Controls.Add(Me.cboTitel)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.lblAdresse)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MaximumSize = New System.Drawing.Size(498, 494)
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(368, 294)
        Me.Name = "frmAdresse"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Adresse erfassen"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents lblAdresse As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents cboTitel As System.Windows.Forms.ComboBox
    Friend WithEvents cboAn As System.Windows.Forms.ComboBox
    Friend WithEvents txtVorname As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtStrasse As System.Windows.Forms.TextBox
    Friend WithEvents cboLand As System.Windows.Forms.ComboBox
    Friend WithEvents txtPLZ As System.Windows.Forms.TextBox
    Friend WithEvents txtOrt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDebitor As System.Windows.Forms.TextBox
    Friend WithEvents txtName2 As System.Windows.Forms.TextBox
    Friend WithEvents btnStandardGlaeubiger As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents txtEMail As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents txtZusatz As System.Windows.Forms.TextBox
    Friend WithEvents txtGesetzlicherVertreter As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtIhrZeichen As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents chkVorsteuerAbzug As System.Windows.Forms.CheckBox
    Friend WithEvents cboSchuldner As System.Windows.Forms.ComboBox
    Friend WithEvents btnAdd As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtIBAN As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtKontoInhaber As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
End Class
