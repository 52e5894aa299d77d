<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLicenseStandard
    Inherits GARDALOR.FA367.Application.ucLicense

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucLicenseStandard))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnDeactivateUsers = New System.Windows.Forms.Button()
        Me.btnBuyUpgrade = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMaxBenutzer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLizenzVersion = New System.Windows.Forms.TextBox()
        Me.txtLizenzTyp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lblTooManyUsers = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(33, 155)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(729, 35)
        Me.Label2.TabIndex = 112
        Me.Label2.Text = resources.GetString("Label2.Text")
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
        Me.btnDeactivateUsers.Location = New System.Drawing.Point(717, 8)
        Me.btnDeactivateUsers.Name = "btnDeactivateUsers"
        Me.btnDeactivateUsers.Size = New System.Drawing.Size(123, 23)
        Me.btnDeactivateUsers.TabIndex = 111
        Me.btnDeactivateUsers.Text = "&Benutzer deaktivieren"
        Me.btnDeactivateUsers.UseVisualStyleBackColor = False
        Me.btnDeactivateUsers.Visible = False
        '
        'btnBuyUpgrade
        '
        Me.btnBuyUpgrade.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnBuyUpgrade.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnBuyUpgrade.FlatAppearance.BorderSize = 0
        Me.btnBuyUpgrade.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnBuyUpgrade.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnBuyUpgrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnBuyUpgrade.ForeColor = System.Drawing.Color.White
        Me.btnBuyUpgrade.Location = New System.Drawing.Point(435, 357)
        Me.btnBuyUpgrade.Name = "btnBuyUpgrade"
        Me.btnBuyUpgrade.Size = New System.Drawing.Size(203, 23)
        Me.btnBuyUpgrade.TabIndex = 110
        Me.btnBuyUpgrade.Text = "&Upgrade auf Professional erwerben "
        Me.btnBuyUpgrade.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(644, 357)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(192, 23)
        Me.btnCancel.TabIndex = 109
        Me.btnCancel.Text = "mit &aktueller Lizenz fortfahren"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(6, 357)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(100, 13)
        Me.Label5.TabIndex = 107
        Me.Label5.Text = "Weitere Infos unter:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(105, 357)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(73, 13)
        Me.LinkLabel1.TabIndex = 106
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.vendor.example"
        '
        'Label7
        '
        Me.Label7.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(146, 261)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(541, 23)
        Me.Label7.TabIndex = 105
        Me.Label7.Text = "Bei Fragen erreichen Sie uns unter: +49 (000) 000 00 000 oder per EMail unter: in" & _
    "fo@vendor.example" & ChrW(13) & ChrW(10)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label3.Location = New System.Drawing.Point(22, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(820, 48)
        Me.Label3.TabIndex = 114
        Me.Label3.Text = resources.GetString("Label3.Text")
        '
        'lblText
        '
        Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblText.Location = New System.Drawing.Point(16, 86)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(820, 18)
        Me.lblText.TabIndex = 113
        Me.lblText.Text = "Erwerben Sie ein Upgrade Ihre Lizenz auf die Professional-Version!" & ChrW(13) & ChrW(10) & ChrW(13) & ChrW(10)
        '
        'Label1
        '
        Me.Label1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label1.Location = New System.Drawing.Point(33, 224)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(803, 37)
        Me.Label1.TabIndex = 116
        Me.Label1.Text = "Testen Sie die Möglichkeiten der Professional-Lizenz mit einer zeitlich begrenzten" & _
    " Evaluationslizenz. Diese erhalten registrierte Anwender auf telefonische Anfrage" & _
    " bei uns!"
        '
        'Label4
        '
        Me.Label4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.Label4.Location = New System.Drawing.Point(16, 201)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(820, 18)
        Me.Label4.TabIndex = 115
        Me.Label4.Text = "Testen Sie mit einer Evaluations-Lizenz!"
        '
        'txtMaxBenutzer
        '
        Me.txtMaxBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxBenutzer.Location = New System.Drawing.Point(446, 34)
        Me.txtMaxBenutzer.Name = "txtMaxBenutzer"
        Me.txtMaxBenutzer.ReadOnly = True
        Me.txtMaxBenutzer.Size = New System.Drawing.Size(92, 20)
        Me.txtMaxBenutzer.TabIndex = 125
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(320, 38)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(110, 13)
        Me.Label8.TabIndex = 124
        Me.Label8.Text = "Max. Benutzer-Anzahl"
        '
        'txtLizenzVersion
        '
        Me.txtLizenzVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzVersion.Location = New System.Drawing.Point(446, 10)
        Me.txtLizenzVersion.Name = "txtLizenzVersion"
        Me.txtLizenzVersion.ReadOnly = True
        Me.txtLizenzVersion.Size = New System.Drawing.Size(148, 20)
        Me.txtLizenzVersion.TabIndex = 123
        Me.txtLizenzVersion.Text = "Standard"
        '
        'txtLizenzTyp
        '
        Me.txtLizenzTyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzTyp.Location = New System.Drawing.Point(190, 7)
        Me.txtLizenzTyp.Name = "txtLizenzTyp"
        Me.txtLizenzTyp.ReadOnly = True
        Me.txtLizenzTyp.Size = New System.Drawing.Size(107, 20)
        Me.txtLizenzTyp.TabIndex = 122
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(320, 13)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(78, 13)
        Me.Label6.TabIndex = 121
        Me.Label6.Text = "Lizenz-Version:"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(15, 13)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(130, 13)
        Me.Label9.TabIndex = 120
        Me.Label9.Text = "Gespeicherter Lizenz-Typ:"
        '
        'txtDatum
        '
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatum.Location = New System.Drawing.Point(190, 34)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(107, 20)
        Me.txtDatum.TabIndex = 119
        Me.txtDatum.Visible = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(15, 38)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(164, 13)
        Me.Label10.TabIndex = 118
        Me.Label10.Text = "Lizenz ohne Aktivierung gültig bis"
        Me.Label10.Visible = False
        '
        'lblTooManyUsers
        '
        Me.lblTooManyUsers.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTooManyUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTooManyUsers.ForeColor = System.Drawing.Color.Red
        Me.lblTooManyUsers.Location = New System.Drawing.Point(30, 58)
        Me.lblTooManyUsers.Name = "lblTooManyUsers"
        Me.lblTooManyUsers.Size = New System.Drawing.Size(790, 18)
        Me.lblTooManyUsers.TabIndex = 182
        Me.lblTooManyUsers.Text = "Die Anzahl der Benutzer in der Datenbank ist größer als Ihre Lizenz zulässt. Bitte" & _
    " wählen Sie ""Benutzer deaktivieren"" um fortfahren zu können."
        Me.lblTooManyUsers.Visible = False
        '
        'ucLicenseStandard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblTooManyUsers)
        Me.Controls.Add(Me.txtMaxBenutzer)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLizenzVersion)
        Me.Controls.Add(Me.txtLizenzTyp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnDeactivateUsers)
        Me.Controls.Add(Me.btnBuyUpgrade)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label7)
        Me.Name = "ucLicenseStandard"
        Me.Size = New System.Drawing.Size(853, 391)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As Label
    Friend WithEvents btnDeactivateUsers As Button
    Friend WithEvents btnBuyUpgrade As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents Label5 As Label
    Friend WithEvents LinkLabel1 As LinkLabel
    Friend WithEvents Label7 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblText As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtMaxBenutzer As TextBox
    Friend WithEvents Label8 As Label
    Friend WithEvents txtLizenzVersion As TextBox
    Friend WithEvents txtLizenzTyp As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents Label9 As Label
    Friend WithEvents txtDatum As TextBox
    Friend WithEvents Label10 As Label
    Friend WithEvents lblTooManyUsers As Label
End Class
