<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucLicenseEVAL
    Inherits UcLicense

    'UserControl overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucLicenseEVAL))
        Me.Label2 = New System.Windows.Forms.Label()
        Me.btnBuyUpgrade = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtDatum = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtMaxBenutzer = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtLizenzVersion = New System.Windows.Forms.TextBox()
        Me.txtLizenzTyp = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblText = New System.Windows.Forms.Label()
        Me.btnDeactivateUsers = New System.Windows.Forms.Button()
        Me.lblTooManyUsers = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 202)
        Me.Label2.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(1094, 54)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = resources.GetString("Label2.Text")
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
        Me.btnBuyUpgrade.Location = New System.Drawing.Point(658, 549)
        Me.btnBuyUpgrade.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnBuyUpgrade.Name = "btnBuyUpgrade"
        Me.btnBuyUpgrade.Size = New System.Drawing.Size(304, 35)
        Me.btnBuyUpgrade.TabIndex = 120
        Me.btnBuyUpgrade.Text = "&Professional-Lizenz erwerben "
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
        Me.btnCancel.Location = New System.Drawing.Point(972, 549)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(288, 35)
        Me.btnCancel.TabIndex = 119
        Me.btnCancel.Text = "mit &aktueller Lizenz fortfahren"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(33, 549)
        Me.Label5.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(149, 20)
        Me.Label5.TabIndex = 117
        Me.Label5.Text = "Weitere Infos unter:"
        '
        'LinkLabel1
        '
        Me.LinkLabel1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Location = New System.Drawing.Point(182, 549)
        Me.LinkLabel1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(106, 20)
        Me.LinkLabel1.TabIndex = 116
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "www.softwarehaus.example"
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(33, 294)
        Me.Label7.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(1084, 35)
        Me.Label7.TabIndex = 115
        Me.Label7.Text = "Bei Fragen erreichen Sie uns unter: +49 (000) 000 00 000 oder per EMail unter: in" &
    "fo@softwarehaus.example" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.BottomCenter
        '
        'txtDatum
        '
        Me.txtDatum.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtDatum.Location = New System.Drawing.Point(285, 54)
        Me.txtDatum.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtDatum.Name = "txtDatum"
        Me.txtDatum.ReadOnly = True
        Me.txtDatum.Size = New System.Drawing.Size(136, 26)
        Me.txtDatum.TabIndex = 114
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(22, 58)
        Me.Label4.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(253, 20)
        Me.Label4.TabIndex = 113
        Me.Label4.Text = "Ihre Evaluationslizenz ist gültig bis "
        '
        'txtMaxBenutzer
        '
        Me.txtMaxBenutzer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMaxBenutzer.Location = New System.Drawing.Point(669, 52)
        Me.txtMaxBenutzer.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtMaxBenutzer.Name = "txtMaxBenutzer"
        Me.txtMaxBenutzer.ReadOnly = True
        Me.txtMaxBenutzer.Size = New System.Drawing.Size(136, 26)
        Me.txtMaxBenutzer.TabIndex = 178
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(480, 58)
        Me.Label8.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(128, 20)
        Me.Label8.TabIndex = 177
        Me.Label8.Text = "Benutzer-Anzahl"
        '
        'txtLizenzVersion
        '
        Me.txtLizenzVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzVersion.Location = New System.Drawing.Point(669, 15)
        Me.txtLizenzVersion.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLizenzVersion.Name = "txtLizenzVersion"
        Me.txtLizenzVersion.ReadOnly = True
        Me.txtLizenzVersion.Size = New System.Drawing.Size(220, 26)
        Me.txtLizenzVersion.TabIndex = 176
        Me.txtLizenzVersion.Text = "Evaluation"
        '
        'txtLizenzTyp
        '
        Me.txtLizenzTyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLizenzTyp.Location = New System.Drawing.Point(285, 11)
        Me.txtLizenzTyp.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.txtLizenzTyp.Name = "txtLizenzTyp"
        Me.txtLizenzTyp.ReadOnly = True
        Me.txtLizenzTyp.Size = New System.Drawing.Size(158, 26)
        Me.txtLizenzTyp.TabIndex = 175
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(480, 20)
        Me.Label6.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(118, 20)
        Me.Label6.TabIndex = 174
        Me.Label6.Text = "Lizenz-Version:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 20)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(194, 20)
        Me.Label1.TabIndex = 173
        Me.Label1.Text = "Gespeicherter Lizenz-Typ:"
        '
        'lblText
        '
        Me.lblText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.ForeColor = System.Drawing.Color.CornflowerBlue
        Me.lblText.Location = New System.Drawing.Point(4, 149)
        Me.lblText.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(1230, 28)
        Me.lblText.TabIndex = 179
        Me.lblText.Text = "Erwerben Sie eine Professional-Lizenz!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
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
        Me.btnDeactivateUsers.Location = New System.Drawing.Point(1076, 12)
        Me.btnDeactivateUsers.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.btnDeactivateUsers.Name = "btnDeactivateUsers"
        Me.btnDeactivateUsers.Size = New System.Drawing.Size(184, 35)
        Me.btnDeactivateUsers.TabIndex = 180
        Me.btnDeactivateUsers.Text = "Benutzer deaktivieren"
        Me.btnDeactivateUsers.UseVisualStyleBackColor = False
        '
        'lblTooManyUsers
        '
        Me.lblTooManyUsers.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.lblTooManyUsers.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTooManyUsers.ForeColor = System.Drawing.Color.Red
        Me.lblTooManyUsers.Location = New System.Drawing.Point(45, 103)
        Me.lblTooManyUsers.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.lblTooManyUsers.Name = "lblTooManyUsers"
        Me.lblTooManyUsers.Size = New System.Drawing.Size(1185, 28)
        Me.lblTooManyUsers.TabIndex = 181
        Me.lblTooManyUsers.Text = "Die Anzahl der Benutzer in der Datenbank ist größer als Ihre Lizenz zulässt. Bitte" &
    " wählen Sie ""Benutzer deaktivieren"" um fortfahren zu können."
        Me.lblTooManyUsers.Visible = False
        '
        'ucLicenseEVAL
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(144.0!, 144.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.Controls.Add(Me.lblTooManyUsers)
        Me.Controls.Add(Me.btnDeactivateUsers)
        Me.Controls.Add(Me.lblText)
        Me.Controls.Add(Me.txtMaxBenutzer)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtLizenzVersion)
        Me.Controls.Add(Me.txtLizenzTyp)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnBuyUpgrade)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LinkLabel1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtDatum)
        Me.Controls.Add(Me.Label4)
        Me.Margin = New System.Windows.Forms.Padding(6, 8, 6, 8)
        Me.Name = "ucLicenseEVAL"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnBuyUpgrade As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtDatum As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtMaxBenutzer As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents txtLizenzVersion As System.Windows.Forms.TextBox
    Friend WithEvents txtLizenzTyp As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblText As System.Windows.Forms.Label
    Friend WithEvents btnDeactivateUsers As Windows.Forms.Button
    Friend WithEvents lblTooManyUsers As Windows.Forms.Label
End Class
