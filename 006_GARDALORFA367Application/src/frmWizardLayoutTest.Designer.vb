<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmWizardLayoutTest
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
        Me.grpSchuldner = New System.Windows.Forms.GroupBox()
        Me.chkSchuldnerVorsteuerAbzug = New System.Windows.Forms.CheckBox()
        Me.txtSchuldnerIhrZeichen = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.txtSchuldnerGesetzlicherVertreter = New System.Windows.Forms.TextBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.txtSchuldnerEMail = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.txtSchuldnerName2 = New System.Windows.Forms.TextBox()
        Me.txtSchuldnerDebitor = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.txtSchuldnerOrt = New System.Windows.Forms.TextBox()
        Me.txtSchuldnerPLZ = New System.Windows.Forms.TextBox()
        Me.cboSchuldnerLand = New System.Windows.Forms.ComboBox()
        Me.txtSchuldnerStrasse = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtSchuldnerZusatz = New System.Windows.Forms.TextBox()
        Me.txtSchuldnerName = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtSchuldnerVorname = New System.Windows.Forms.TextBox()
        Me.cboSchuldnerAn = New System.Windows.Forms.ComboBox()
        Me.cboSchuldnerTitel = New System.Windows.Forms.ComboBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.grpGlaeubiger = New System.Windows.Forms.GroupBox()
        Me.chkVorsteuerAbzug = New System.Windows.Forms.CheckBox()
        Me.txtIhrZeichen = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.txtGesetzlicherVertreter = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.txtEMail = New System.Windows.Forms.TextBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.btnLoadAnwalt = New System.Windows.Forms.Button()
        Me.txtDebitor = New System.Windows.Forms.TextBox()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboGläubiger = New System.Windows.Forms.ComboBox()
        Me.txtOrt = New System.Windows.Forms.TextBox()
        Me.txtPLZ = New System.Windows.Forms.TextBox()
        Me.cboLand = New System.Windows.Forms.ComboBox()
        Me.txtStrasse = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtZusatz = New System.Windows.Forms.TextBox()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtVorname = New System.Windows.Forms.TextBox()
        Me.cboAn = New System.Windows.Forms.ComboBox()
        Me.cboTitel = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtName2 = New System.Windows.Forms.TextBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.txtIBAN = New System.Windows.Forms.TextBox()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.txtSchuldnerIBAN = New System.Windows.Forms.TextBox()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.txtKontoInhaber = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.txtSchuldnerKontoInhaber = New System.Windows.Forms.TextBox()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.btnPrevious = New System.Windows.Forms.Button()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnApply = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.grpSchuldner.SuspendLayout()
        Me.grpGlaeubiger.SuspendLayout()
        Me.SuspendLayout()
        '
        'grpSchuldner
        '
        Me.grpSchuldner.Location = New System.Drawing.Point(5, 336)
        Me.grpSchuldner.Name = "grpSchuldner"
        Me.grpSchuldner.Size = New System.Drawing.Size(450, 298)
        Me.grpSchuldner.TabIndex = 2
        Me.grpSchuldner.TabStop = False
        Me.grpSchuldner.Text = "S&chuldner"
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerKontoInhaber)
        Me.grpSchuldner.Controls.Add(Me.Label30)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerIBAN)
        Me.grpSchuldner.Controls.Add(Me.Label28)
        Me.grpSchuldner.Controls.Add(Me.chkSchuldnerVorsteuerAbzug)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerIhrZeichen)
        Me.grpSchuldner.Controls.Add(Me.Label25)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerGesetzlicherVertreter)
        Me.grpSchuldner.Controls.Add(Me.Label26)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerEMail)
        Me.grpSchuldner.Controls.Add(Me.Label22)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerName2)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerDebitor)
        Me.grpSchuldner.Controls.Add(Me.Label20)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerOrt)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerPLZ)
        Me.grpSchuldner.Controls.Add(Me.cboSchuldnerLand)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerStrasse)
        Me.grpSchuldner.Controls.Add(Me.Label10)
        Me.grpSchuldner.Controls.Add(Me.Label11)
        Me.grpSchuldner.Controls.Add(Me.Label12)
        Me.grpSchuldner.Controls.Add(Me.Label13)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerZusatz)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerName)
        Me.grpSchuldner.Controls.Add(Me.Label14)
        Me.grpSchuldner.Controls.Add(Me.Label15)
        Me.grpSchuldner.Controls.Add(Me.txtSchuldnerVorname)
        Me.grpSchuldner.Controls.Add(Me.cboSchuldnerAn)
        Me.grpSchuldner.Controls.Add(Me.cboSchuldnerTitel)
        Me.grpSchuldner.Controls.Add(Me.Label16)
        Me.grpSchuldner.Controls.Add(Me.Label17)
        Me.grpSchuldner.Controls.Add(Me.Label18)
        Me.grpSchuldner.Controls.Add(Me.TextBox1)
        '
        'chkSchuldnerVorsteuerAbzug
        '
        Me.chkSchuldnerVorsteuerAbzug.AutoSize = True
        Me.chkSchuldnerVorsteuerAbzug.Location = New System.Drawing.Point(248, 203)
        Me.chkSchuldnerVorsteuerAbzug.Margin = New System.Windows.Forms.Padding(2)
        Me.chkSchuldnerVorsteuerAbzug.Name = "chkSchuldnerVorsteuerAbzug"
        Me.chkSchuldnerVorsteuerAbzug.Size = New System.Drawing.Size(100, 17)
        Me.chkSchuldnerVorsteuerAbzug.TabIndex = 25
        Me.chkSchuldnerVorsteuerAbzug.Text = "V&orsteuerabzug"
        Me.chkSchuldnerVorsteuerAbzug.UseVisualStyleBackColor = True
        '
        'txtSchuldnerIhrZeichen
        '
        Me.txtSchuldnerIhrZeichen.Location = New System.Drawing.Point(86, 201)
        Me.txtSchuldnerIhrZeichen.Name = "txtSchuldnerIhrZeichen"
        Me.txtSchuldnerIhrZeichen.Size = New System.Drawing.Size(124, 20)
        Me.txtSchuldnerIhrZeichen.TabIndex = 24
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(7, 203)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(61, 13)
        Me.Label25.TabIndex = 23
        Me.Label25.Text = "Ihr &Zeichen"
        '
        'txtSchuldnerGesetzlicherVertreter
        '
        Me.txtSchuldnerGesetzlicherVertreter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSchuldnerGesetzlicherVertreter.Location = New System.Drawing.Point(86, 223)
        Me.txtSchuldnerGesetzlicherVertreter.Name = "txtSchuldnerGesetzlicherVertreter"
        Me.txtSchuldnerGesetzlicherVertreter.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerGesetzlicherVertreter.TabIndex = 27
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(7, 225)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(71, 13)
        Me.Label26.TabIndex = 26
        Me.Label26.Text = "&gesetzl. Vertr."
        '
        'txtSchuldnerEMail
        '
        Me.txtSchuldnerEMail.Location = New System.Drawing.Point(248, 179)
        Me.txtSchuldnerEMail.Name = "txtSchuldnerEMail"
        Me.txtSchuldnerEMail.Size = New System.Drawing.Size(169, 20)
        Me.txtSchuldnerEMail.TabIndex = 22
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.Location = New System.Drawing.Point(217, 181)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(33, 13)
        Me.Label22.TabIndex = 21
        Me.Label22.Text = "&EMail"
        '
        'txtSchuldnerName2
        '
        Me.txtSchuldnerName2.Location = New System.Drawing.Point(86, 90)
        Me.txtSchuldnerName2.Name = "txtSchuldnerName2"
        Me.txtSchuldnerName2.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerName2.TabIndex = 8
        '
        'txtSchuldnerDebitor
        '
        Me.txtSchuldnerDebitor.Location = New System.Drawing.Point(86, 179)
        Me.txtSchuldnerDebitor.Name = "txtSchuldnerDebitor"
        Me.txtSchuldnerDebitor.Size = New System.Drawing.Size(124, 20)
        Me.txtSchuldnerDebitor.TabIndex = 20
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(22, 181)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(41, 13)
        Me.Label20.TabIndex = 19
        Me.Label20.Text = "&Debitor"
        '
        'txtSchuldnerOrt
        '
        Me.txtSchuldnerOrt.Location = New System.Drawing.Point(248, 156)
        Me.txtSchuldnerOrt.Name = "txtSchuldnerOrt"
        Me.txtSchuldnerOrt.Size = New System.Drawing.Size(169, 20)
        Me.txtSchuldnerOrt.TabIndex = 18
        '
        'txtSchuldnerPLZ
        '
        Me.txtSchuldnerPLZ.Location = New System.Drawing.Point(157, 156)
        Me.txtSchuldnerPLZ.MaxLength = 10
        Me.txtSchuldnerPLZ.Name = "txtSchuldnerPLZ"
        Me.txtSchuldnerPLZ.Size = New System.Drawing.Size(53, 20)
        Me.txtSchuldnerPLZ.TabIndex = 16
        '
        'cboSchuldnerLand
        '
        Me.cboSchuldnerLand.FormattingEnabled = True
        Me.cboSchuldnerLand.Location = New System.Drawing.Point(86, 156)
        Me.cboSchuldnerLand.Name = "cboSchuldnerLand"
        Me.cboSchuldnerLand.Size = New System.Drawing.Size(41, 21)
        Me.cboSchuldnerLand.TabIndex = 14
        '
        'txtSchuldnerStrasse
        '
        Me.txtSchuldnerStrasse.Location = New System.Drawing.Point(86, 134)
        Me.txtSchuldnerStrasse.Name = "txtSchuldnerStrasse"
        Me.txtSchuldnerStrasse.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerStrasse.TabIndex = 12
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(217, 158)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(21, 13)
        Me.Label10.TabIndex = 17
        Me.Label10.Text = "&Ort"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(131, 158)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(27, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "&PLZ"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(22, 158)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(31, 13)
        Me.Label12.TabIndex = 13
        Me.Label12.Text = "&Land"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(22, 136)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(42, 13)
        Me.Label13.TabIndex = 11
        Me.Label13.Text = "&Strasse"
        '
        'txtSchuldnerZusatz
        '
        Me.txtSchuldnerZusatz.Location = New System.Drawing.Point(86, 112)
        Me.txtSchuldnerZusatz.Name = "txtSchuldnerZusatz"
        Me.txtSchuldnerZusatz.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerZusatz.TabIndex = 10
        '
        'txtSchuldnerName
        '
        Me.txtSchuldnerName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtSchuldnerName.Location = New System.Drawing.Point(86, 68)
        Me.txtSchuldnerName.Name = "txtSchuldnerName"
        Me.txtSchuldnerName.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerName.TabIndex = 7
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(22, 114)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(39, 13)
        Me.Label14.TabIndex = 9
        Me.Label14.Text = "Z&usatz"
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.ForeColor = System.Drawing.Color.Crimson
        Me.Label15.Location = New System.Drawing.Point(22, 70)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(39, 13)
        Me.Label15.TabIndex = 6
        Me.Label15.Text = "&Name"
        '
        'txtSchuldnerVorname
        '
        Me.txtSchuldnerVorname.Location = New System.Drawing.Point(86, 46)
        Me.txtSchuldnerVorname.Name = "txtSchuldnerVorname"
        Me.txtSchuldnerVorname.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerVorname.TabIndex = 5
        '
        'cboSchuldnerAn
        '
        Me.cboSchuldnerAn.FormattingEnabled = True
        Me.cboSchuldnerAn.Location = New System.Drawing.Point(86, 23)
        Me.cboSchuldnerAn.Name = "cboSchuldnerAn"
        Me.cboSchuldnerAn.Size = New System.Drawing.Size(121, 21)
        Me.cboSchuldnerAn.TabIndex = 1
        '
        'cboSchuldnerTitel
        '
        Me.cboSchuldnerTitel.FormattingEnabled = True
        Me.cboSchuldnerTitel.Location = New System.Drawing.Point(296, 23)
        Me.cboSchuldnerTitel.Name = "cboSchuldnerTitel"
        Me.cboSchuldnerTitel.Size = New System.Drawing.Size(121, 21)
        Me.cboSchuldnerTitel.TabIndex = 3
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(261, 26)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(27, 13)
        Me.Label16.TabIndex = 2
        Me.Label16.Text = "&Titel"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(22, 26)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(20, 13)
        Me.Label17.TabIndex = 0
        Me.Label17.Text = "&An"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(22, 48)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(49, 13)
        Me.Label18.TabIndex = 4
        Me.Label18.Text = "&Vorname"
        '
        'TextBox1
        '
        Me.TextBox1.Enabled = False
        Me.TextBox1.Location = New System.Drawing.Point(86, 112)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(331, 20)
        Me.TextBox1.TabIndex = 33
        Me.TextBox1.Visible = False
        '
        'grpGlaeubiger
        '
        Me.grpGlaeubiger.Location = New System.Drawing.Point(5, 4)
        Me.grpGlaeubiger.Name = "grpGlaeubiger"
        Me.grpGlaeubiger.Size = New System.Drawing.Size(450, 331)
        Me.grpGlaeubiger.TabIndex = 1
        Me.grpGlaeubiger.TabStop = False
        Me.grpGlaeubiger.Text = "&Gläubiger"
        Me.grpGlaeubiger.Controls.Add(Me.txtKontoInhaber)
        Me.grpGlaeubiger.Controls.Add(Me.Label29)
        Me.grpGlaeubiger.Controls.Add(Me.txtIBAN)
        Me.grpGlaeubiger.Controls.Add(Me.Label27)
        Me.grpGlaeubiger.Controls.Add(Me.chkVorsteuerAbzug)
        Me.grpGlaeubiger.Controls.Add(Me.txtIhrZeichen)
        Me.grpGlaeubiger.Controls.Add(Me.Label23)
        Me.grpGlaeubiger.Controls.Add(Me.txtGesetzlicherVertreter)
        Me.grpGlaeubiger.Controls.Add(Me.Label24)
        Me.grpGlaeubiger.Controls.Add(Me.txtEMail)
        Me.grpGlaeubiger.Controls.Add(Me.Label21)
        Me.grpGlaeubiger.Controls.Add(Me.btnLoadAnwalt)
        Me.grpGlaeubiger.Controls.Add(Me.txtDebitor)
        Me.grpGlaeubiger.Controls.Add(Me.Label19)
        Me.grpGlaeubiger.Controls.Add(Me.cboGläubiger)
        Me.grpGlaeubiger.Controls.Add(Me.txtOrt)
        Me.grpGlaeubiger.Controls.Add(Me.txtPLZ)
        Me.grpGlaeubiger.Controls.Add(Me.cboLand)
        Me.grpGlaeubiger.Controls.Add(Me.txtStrasse)
        Me.grpGlaeubiger.Controls.Add(Me.Label9)
        Me.grpGlaeubiger.Controls.Add(Me.Label8)
        Me.grpGlaeubiger.Controls.Add(Me.Label7)
        Me.grpGlaeubiger.Controls.Add(Me.Label6)
        Me.grpGlaeubiger.Controls.Add(Me.txtZusatz)
        Me.grpGlaeubiger.Controls.Add(Me.txtName)
        Me.grpGlaeubiger.Controls.Add(Me.Label5)
        Me.grpGlaeubiger.Controls.Add(Me.Label4)
        Me.grpGlaeubiger.Controls.Add(Me.txtVorname)
        Me.grpGlaeubiger.Controls.Add(Me.cboAn)
        Me.grpGlaeubiger.Controls.Add(Me.cboTitel)
        Me.grpGlaeubiger.Controls.Add(Me.Label3)
        Me.grpGlaeubiger.Controls.Add(Me.Label2)
        Me.grpGlaeubiger.Controls.Add(Me.Label1)
        Me.grpGlaeubiger.Controls.Add(Me.txtName2)
        '
        'chkVorsteuerAbzug
        '
        Me.chkVorsteuerAbzug.AutoSize = True
        Me.chkVorsteuerAbzug.Location = New System.Drawing.Point(249, 235)
        Me.chkVorsteuerAbzug.Margin = New System.Windows.Forms.Padding(2)
        Me.chkVorsteuerAbzug.Name = "chkVorsteuerAbzug"
        Me.chkVorsteuerAbzug.Size = New System.Drawing.Size(100, 17)
        Me.chkVorsteuerAbzug.TabIndex = 26
        Me.chkVorsteuerAbzug.Text = "V&orsteuerabzug"
        Me.chkVorsteuerAbzug.UseVisualStyleBackColor = True
        '
        'txtIhrZeichen
        '
        Me.txtIhrZeichen.Location = New System.Drawing.Point(86, 233)
        Me.txtIhrZeichen.Name = "txtIhrZeichen"
        Me.txtIhrZeichen.Size = New System.Drawing.Size(124, 20)
        Me.txtIhrZeichen.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(9, 235)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(61, 13)
        Me.Label23.TabIndex = 24
        Me.Label23.Text = "Ihr &Zeichen"
        '
        'txtGesetzlicherVertreter
        '
        Me.txtGesetzlicherVertreter.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtGesetzlicherVertreter.Location = New System.Drawing.Point(86, 255)
        Me.txtGesetzlicherVertreter.Name = "txtGesetzlicherVertreter"
        Me.txtGesetzlicherVertreter.Size = New System.Drawing.Size(331, 20)
        Me.txtGesetzlicherVertreter.TabIndex = 28
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(9, 257)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(71, 13)
        Me.Label24.TabIndex = 27
        Me.Label24.Text = "&gesetzl. Vertr."
        '
        'txtEMail
        '
        Me.txtEMail.Location = New System.Drawing.Point(249, 211)
        Me.txtEMail.Name = "txtEMail"
        Me.txtEMail.Size = New System.Drawing.Size(169, 20)
        Me.txtEMail.TabIndex = 23
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(217, 213)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(33, 13)
        Me.Label21.TabIndex = 22
        Me.Label21.Text = "&EMail"
        '
        'btnLoadAnwalt
        '
        Me.btnLoadAnwalt.Location = New System.Drawing.Point(294, 18)
        Me.btnLoadAnwalt.Name = "btnLoadAnwalt"
        Me.btnLoadAnwalt.Size = New System.Drawing.Size(123, 31)
        Me.btnLoadAnwalt.TabIndex = 1
        Me.btnLoadAnwalt.Text = "WIR sind Gläubiger"
        Me.btnLoadAnwalt.UseVisualStyleBackColor = True
        '
        'txtDebitor
        '
        Me.txtDebitor.Location = New System.Drawing.Point(86, 211)
        Me.txtDebitor.Name = "txtDebitor"
        Me.txtDebitor.Size = New System.Drawing.Size(124, 20)
        Me.txtDebitor.TabIndex = 21
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(24, 213)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(58, 13)
        Me.Label19.TabIndex = 20
        Me.Label19.Text = "&Debitor-Nr."
        '
        'cboGläubiger
        '
        Me.cboGläubiger.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboGläubiger.FormattingEnabled = True
        Me.cboGläubiger.Location = New System.Drawing.Point(22, 20)
        Me.cboGläubiger.Name = "cboGläubiger"
        Me.cboGläubiger.Size = New System.Drawing.Size(246, 21)
        Me.cboGläubiger.TabIndex = 0
        '
        'txtOrt
        '
        Me.txtOrt.Location = New System.Drawing.Point(249, 188)
        Me.txtOrt.Name = "txtOrt"
        Me.txtOrt.Size = New System.Drawing.Size(169, 20)
        Me.txtOrt.TabIndex = 19
        '
        'txtPLZ
        '
        Me.txtPLZ.Location = New System.Drawing.Point(157, 188)
        Me.txtPLZ.MaxLength = 5
        Me.txtPLZ.Name = "txtPLZ"
        Me.txtPLZ.Size = New System.Drawing.Size(53, 20)
        Me.txtPLZ.TabIndex = 17
        '
        'cboLand
        '
        Me.cboLand.FormattingEnabled = True
        Me.cboLand.Location = New System.Drawing.Point(86, 188)
        Me.cboLand.Name = "cboLand"
        Me.cboLand.Size = New System.Drawing.Size(41, 21)
        Me.cboLand.TabIndex = 15
        '
        'txtStrasse
        '
        Me.txtStrasse.Location = New System.Drawing.Point(86, 166)
        Me.txtStrasse.Name = "txtStrasse"
        Me.txtStrasse.Size = New System.Drawing.Size(331, 20)
        Me.txtStrasse.TabIndex = 13
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(217, 190)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(21, 13)
        Me.Label9.TabIndex = 18
        Me.Label9.Text = "&Ort"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(131, 190)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(27, 13)
        Me.Label8.TabIndex = 16
        Me.Label8.Text = "&PLZ"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(24, 190)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(31, 13)
        Me.Label7.TabIndex = 14
        Me.Label7.Text = "Land"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(24, 168)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(42, 13)
        Me.Label6.TabIndex = 12
        Me.Label6.Text = "Strasse"
        '
        'txtZusatz
        '
        Me.txtZusatz.Location = New System.Drawing.Point(86, 144)
        Me.txtZusatz.Name = "txtZusatz"
        Me.txtZusatz.Size = New System.Drawing.Size(331, 20)
        Me.txtZusatz.TabIndex = 11
        '
        'txtName
        '
        Me.txtName.BackColor = System.Drawing.Color.WhiteSmoke
        Me.txtName.Location = New System.Drawing.Point(86, 100)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(331, 20)
        Me.txtName.TabIndex = 8
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(24, 146)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(39, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Zusatz"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Crimson
        Me.Label4.Location = New System.Drawing.Point(24, 102)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(39, 13)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Name"
        '
        'txtVorname
        '
        Me.txtVorname.Location = New System.Drawing.Point(86, 78)
        Me.txtVorname.Name = "txtVorname"
        Me.txtVorname.Size = New System.Drawing.Size(331, 20)
        Me.txtVorname.TabIndex = 6
        '
        'cboAn
        '
        Me.cboAn.FormattingEnabled = True
        Me.cboAn.Location = New System.Drawing.Point(86, 55)
        Me.cboAn.Name = "cboAn"
        Me.cboAn.Size = New System.Drawing.Size(124, 21)
        Me.cboAn.TabIndex = 2
        '
        'cboTitel
        '
        Me.cboTitel.FormattingEnabled = True
        Me.cboTitel.Location = New System.Drawing.Point(296, 55)
        Me.cboTitel.Name = "cboTitel"
        Me.cboTitel.Size = New System.Drawing.Size(121, 21)
        Me.cboTitel.TabIndex = 4
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(263, 58)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(27, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Titel"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(24, 58)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(20, 13)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "An"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(24, 80)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(49, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Vorname"
        '
        'txtName2
        '
        Me.txtName2.Location = New System.Drawing.Point(86, 122)
        Me.txtName2.Name = "txtName2"
        Me.txtName2.Size = New System.Drawing.Size(331, 20)
        Me.txtName2.TabIndex = 9
        Me.txtName2.WordWrap = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.Location = New System.Drawing.Point(5, 639)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(127, 29)
        Me.SimpleButton1.TabIndex = 21
        Me.SimpleButton1.Text = "Weitere Schuldner..."
        '
        'txtIBAN
        '
        Me.txtIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtIBAN.Location = New System.Drawing.Point(86, 278)
        Me.txtIBAN.Name = "txtIBAN"
        Me.txtIBAN.Size = New System.Drawing.Size(331, 20)
        Me.txtIBAN.TabIndex = 30
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(24, 280)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(32, 13)
        Me.Label27.TabIndex = 29
        Me.Label27.Text = "IBAN"
        '
        'txtSchuldnerIBAN
        '
        Me.txtSchuldnerIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSchuldnerIBAN.Location = New System.Drawing.Point(86, 245)
        Me.txtSchuldnerIBAN.Name = "txtSchuldnerIBAN"
        Me.txtSchuldnerIBAN.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerIBAN.TabIndex = 29
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(24, 247)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(32, 13)
        Me.Label28.TabIndex = 28
        Me.Label28.Text = "&IBAN"
        '
        'txtKontoInhaber
        '
        Me.txtKontoInhaber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKontoInhaber.Location = New System.Drawing.Point(86, 301)
        Me.txtKontoInhaber.Name = "txtKontoInhaber"
        Me.txtKontoInhaber.Size = New System.Drawing.Size(331, 20)
        Me.txtKontoInhaber.TabIndex = 32
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(9, 303)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(70, 13)
        Me.Label29.TabIndex = 31
        Me.Label29.Text = "&Kontoinhaber"
        '
        'txtSchuldnerKontoInhaber
        '
        Me.txtSchuldnerKontoInhaber.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSchuldnerKontoInhaber.Location = New System.Drawing.Point(86, 267)
        Me.txtSchuldnerKontoInhaber.Name = "txtSchuldnerKontoInhaber"
        Me.txtSchuldnerKontoInhaber.Size = New System.Drawing.Size(331, 20)
        Me.txtSchuldnerKontoInhaber.TabIndex = 31
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Location = New System.Drawing.Point(9, 269)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(70, 13)
        Me.Label30.TabIndex = 30
        Me.Label30.Text = "&Kontoinhaber"
        '
        'btnPrevious
        '
        Me.btnPrevious.Size = New System.Drawing.Size(79, 29)
        Me.btnPrevious.UseVisualStyleBackColor = True
        Me.btnPrevious.Name = "btnPrevious"
        Me.btnPrevious.Location = New System.Drawing.Point(132, 639)
        Me.btnPrevious.Text = "<< &Zurück <<"
        Me.btnPrevious.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPrevious.TabIndex = 34
        '
        'btnNext
        '
        Me.btnNext.Size = New System.Drawing.Size(79, 29)
        Me.btnNext.UseVisualStyleBackColor = True
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Location = New System.Drawing.Point(212, 639)
        Me.btnNext.Text = ">> &Weiter >>"
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.TabIndex = 35
        '
        'btnApply
        '
        Me.btnApply.Size = New System.Drawing.Size(79, 29)
        Me.btnApply.UseVisualStyleBackColor = True
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Location = New System.Drawing.Point(292, 639)
        Me.btnApply.Text = "Ü&bernehmen"
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.TabIndex = 36
        '
        'btnCancel
        '
        Me.btnCancel.Size = New System.Drawing.Size(79, 29)
        Me.btnCancel.UseVisualStyleBackColor = True
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Location = New System.Drawing.Point(372, 639)
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.TabIndex = 37
        '
        'frmWizardLayoutTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(461, 679)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "frmWizardLayoutTest"
        Me.Text = "frmWizardLayoutTest"
        Me.Controls.Add(Me.SimpleButton1)
        Me.Controls.Add(Me.grpSchuldner)
        Me.Controls.Add(Me.grpGlaeubiger)
        Me.Controls.Add(Me.btnPrevious)
        Me.Controls.Add(Me.btnNext)
        Me.Controls.Add(Me.btnApply)
        Me.Controls.Add(Me.btnCancel)
        Me.grpSchuldner.ResumeLayout(False)
        Me.grpGlaeubiger.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents grpSchuldner As GroupBox
    Friend WithEvents chkSchuldnerVorsteuerAbzug As CheckBox
    Friend WithEvents txtSchuldnerIhrZeichen As TextBox
    Friend WithEvents Label25 As Label
    Friend WithEvents txtSchuldnerGesetzlicherVertreter As TextBox
    Friend WithEvents Label26 As Label
    Friend WithEvents txtSchuldnerEMail As TextBox
    Friend WithEvents Label22 As Label
    Friend WithEvents txtSchuldnerName2 As TextBox
    Friend WithEvents txtSchuldnerDebitor As TextBox
    Friend WithEvents Label20 As Label
    Friend WithEvents txtSchuldnerOrt As TextBox
    Friend WithEvents txtSchuldnerPLZ As TextBox
    Friend WithEvents cboSchuldnerLand As ComboBox
    Friend WithEvents txtSchuldnerStrasse As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents txtSchuldnerZusatz As TextBox
    Friend WithEvents txtSchuldnerName As TextBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents txtSchuldnerVorname As TextBox
    Friend WithEvents cboSchuldnerAn As ComboBox
    Friend WithEvents cboSchuldnerTitel As ComboBox
    Friend WithEvents Label16 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label18 As Label
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents grpGlaeubiger As GroupBox
    Friend WithEvents chkVorsteuerAbzug As CheckBox
    Friend WithEvents txtIhrZeichen As TextBox
    Friend WithEvents Label23 As Label
    Friend WithEvents txtGesetzlicherVertreter As TextBox
    Friend WithEvents Label24 As Label
    Friend WithEvents txtEMail As TextBox
    Friend WithEvents Label21 As Label
    Friend WithEvents btnLoadAnwalt As Button
    Friend WithEvents txtDebitor As TextBox
    Friend WithEvents Label19 As Label
    Friend WithEvents cboGläubiger As ComboBox
    Friend WithEvents txtOrt As TextBox
    Friend WithEvents txtPLZ As TextBox
    Friend WithEvents cboLand As ComboBox
    Friend WithEvents txtStrasse As TextBox
    Friend WithEvents Label9 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents txtZusatz As TextBox
    Friend WithEvents txtName As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtVorname As TextBox
    Friend WithEvents cboAn As ComboBox
    Friend WithEvents cboTitel As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents txtName2 As TextBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtIBAN As TextBox
    Friend WithEvents Label27 As Label
    Friend WithEvents txtSchuldnerIBAN As TextBox
    Friend WithEvents Label28 As Label
    Friend WithEvents txtKontoInhaber As TextBox
    Friend WithEvents Label29 As Label
    Friend WithEvents txtSchuldnerKontoInhaber As TextBox
    Friend WithEvents Label30 As Label
    Friend WithEvents btnPrevious As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents btnApply As Button
    Friend WithEvents btnCancel As Button
End Class
