<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmBatchBuchung
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblBis = New System.Windows.Forms.Label()
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker()
        Me.chkVerzinsungWieInFA = New System.Windows.Forms.CheckBox()
        Me.UcEditInterestChange1 = New GARDALOR.FA367.Application.ucEditInterestChange()
        Me.lblInfo = New System.Windows.Forms.Label()
        Me.picHeute = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblBetrag = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtBezeichnung = New System.Windows.Forms.TextBox()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.cboBuchungsTyp = New System.Windows.Forms.ComboBox()
        Me.dtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radFindBuchung = New System.Windows.Forms.RadioButton()
        Me.radRemoveBuchung = New System.Windows.Forms.RadioButton()
        Me.radAddBuchung = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.chkPrepareMasks = New System.Windows.Forms.CheckBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.radMarksRemoveMarkWhenDone = New System.Windows.Forms.RadioButton()
        Me.radMarksSetMarkWhenDone = New System.Windows.Forms.RadioButton()
        Me.radMarksNoChange = New System.Windows.Forms.RadioButton()
        Me.GroupBox1.SuspendLayout()
        CType(Me.picHeute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.TextBox1)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.lblBis)
        Me.GroupBox1.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox1.Controls.Add(Me.chkVerzinsungWieInFA)
        Me.GroupBox1.Controls.Add(Me.UcEditInterestChange1)
        Me.GroupBox1.Controls.Add(Me.lblInfo)
        Me.GroupBox1.Controls.Add(Me.picHeute)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.lblBetrag)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.txtBezeichnung)
        Me.GroupBox1.Controls.Add(Me.txtBetrag)
        Me.GroupBox1.Controls.Add(Me.cboBuchungsTyp)
        Me.GroupBox1.Controls.Add(Me.dtpDatum)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 151)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(660, 423)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Buchung auf alle sichtbaren/markierten Forderungsaufstellungen anwenden"
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(310, 122)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(115, 20)
        Me.TextBox1.TabIndex = 9
        Me.TextBox1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TextBox1.Visible = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(272, 125)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "bis:"
        Me.Label4.Visible = False
        '
        'lblBis
        '
        Me.lblBis.AutoSize = True
        Me.lblBis.Location = New System.Drawing.Point(272, 40)
        Me.lblBis.Name = "lblBis"
        Me.lblBis.Size = New System.Drawing.Size(23, 13)
        Me.lblBis.TabIndex = 2
        Me.lblBis.Text = "bis:"
        Me.lblBis.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.DateTimePicker1.Location = New System.Drawing.Point(310, 37)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(93, 20)
        Me.DateTimePicker1.TabIndex = 3
        Me.DateTimePicker1.Visible = False
        '
        'chkVerzinsungWieInFA
        '
        Me.chkVerzinsungWieInFA.AutoSize = True
        Me.chkVerzinsungWieInFA.Checked = True
        Me.chkVerzinsungWieInFA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkVerzinsungWieInFA.Location = New System.Drawing.Point(15, 204)
        Me.chkVerzinsungWieInFA.Name = "chkVerzinsungWieInFA"
        Me.chkVerzinsungWieInFA.Size = New System.Drawing.Size(384, 17)
        Me.chkVerzinsungWieInFA.TabIndex = 12
        Me.chkVerzinsungWieInFA.Text = "Verzinsung wie in der jeweiligen Forderungsaufstellung hinterlegt verwenden"
        Me.ToolTip1.SetToolTip(Me.chkVerzinsungWieInFA, "Wenn aktiviert: Verzinsung wird aus dem Kopf jeder Aufstellung übernommen. Wenn d" &
        "eaktiviert: Einheitlicher Zinssatz für alle.")
        Me.chkVerzinsungWieInFA.UseVisualStyleBackColor = True
        '
        'UcEditInterestChange1
        '
        Me.UcEditInterestChange1.Location = New System.Drawing.Point(15, 229)
        Me.UcEditInterestChange1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.UcEditInterestChange1.Name = "UcEditInterestChange1"
        Me.UcEditInterestChange1.posting = Nothing
        Me.UcEditInterestChange1.Size = New System.Drawing.Size(630, 140)
        Me.UcEditInterestChange1.TabIndex = 13
        Me.UcEditInterestChange1.Title = "&Verzinsung"
        Me.ToolTip1.SetToolTip(Me.UcEditInterestChange1, "Wählen Sie hier den Zinssatz aus, der einheitlich auf alle Forderungsaufstellunge" &
        "n angewendet werden soll")
        '
        'lblInfo
        '
        Me.lblInfo.ForeColor = System.Drawing.Color.Blue
        Me.lblInfo.Location = New System.Drawing.Point(15, 379)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(630, 28)
        Me.lblInfo.TabIndex = 10
        Me.lblInfo.Text = "Hinweis: Buchungen werden ohne Referenzen/Bezüge hinzugefügt"
        Me.lblInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHeute
        '
        Me.picHeute.BackColor = System.Drawing.SystemColors.Control
        Me.picHeute.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.picHeute.Cursor = System.Windows.Forms.Cursors.Hand
        Me.picHeute.Location = New System.Drawing.Point(121, 35)
        Me.picHeute.Name = "picHeute"
        Me.picHeute.Size = New System.Drawing.Size(24, 24)
        Me.picHeute.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.picHeute.TabIndex = 9
        Me.picHeute.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHeute, "Heutiges Datum einstellen")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(15, 165)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(72, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Bezeichnung:"
        '
        'lblBetrag
        '
        Me.lblBetrag.AutoSize = True
        Me.lblBetrag.Location = New System.Drawing.Point(15, 125)
        Me.lblBetrag.Name = "lblBetrag"
        Me.lblBetrag.Size = New System.Drawing.Size(41, 13)
        Me.lblBetrag.TabIndex = 6
        Me.lblBetrag.Text = "Betrag:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(15, 85)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(72, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Text = "Buchungstyp:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(41, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Datum:"
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 7.0!)
        Me.Label1.ForeColor = System.Drawing.Color.Gray
        Me.Label1.Location = New System.Drawing.Point(495, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(150, 30)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Hinweis: Ohne Referenzen/ Bezüge auf einzelne Forderungen"
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Location = New System.Drawing.Point(151, 162)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(494, 20)
        Me.txtBezeichnung.TabIndex = 11
        '
        'txtBetrag
        '
        Me.txtBetrag.Location = New System.Drawing.Point(151, 122)
        Me.txtBetrag.Name = "txtBetrag"
        Me.txtBetrag.Size = New System.Drawing.Size(115, 20)
        Me.txtBetrag.TabIndex = 7
        Me.txtBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboBuchungsTyp
        '
        Me.cboBuchungsTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuchungsTyp.FormattingEnabled = True
        Me.cboBuchungsTyp.Location = New System.Drawing.Point(151, 82)
        Me.cboBuchungsTyp.Name = "cboBuchungsTyp"
        Me.cboBuchungsTyp.Size = New System.Drawing.Size(494, 21)
        Me.cboBuchungsTyp.TabIndex = 5
        '
        'dtpDatum
        '
        Me.dtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatum.Location = New System.Drawing.Point(151, 37)
        Me.dtpDatum.Name = "dtpDatum"
        Me.dtpDatum.Size = New System.Drawing.Size(93, 20)
        Me.dtpDatum.TabIndex = 1
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(488, 666)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(90, 28)
        Me.btnOK.TabIndex = 1
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(584, 666)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(90, 28)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.radFindBuchung)
        Me.GroupBox2.Controls.Add(Me.radRemoveBuchung)
        Me.GroupBox2.Controls.Add(Me.radAddBuchung)
        Me.GroupBox2.Location = New System.Drawing.Point(14, 13)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(660, 64)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Aktion"
        '
        'radFindBuchung
        '
        Me.radFindBuchung.Appearance = System.Windows.Forms.Appearance.Button
        Me.radFindBuchung.Image = My.Resources.Resources.magnifyingGlass
        Me.radFindBuchung.Location = New System.Drawing.Point(444, 15)
        Me.radFindBuchung.Name = "radFindBuchung"
        Me.radFindBuchung.Size = New System.Drawing.Size(199, 39)
        Me.radFindBuchung.TabIndex = 2
        Me.radFindBuchung.TabStop = True
        Me.radFindBuchung.Text = "Buchung finden"
        Me.radFindBuchung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radFindBuchung.UseVisualStyleBackColor = True
        '
        'radRemoveBuchung
        '
        Me.radRemoveBuchung.Appearance = System.Windows.Forms.Appearance.Button
        Me.radRemoveBuchung.Image = My.Resources.Resources.Delete_32x321
        Me.radRemoveBuchung.Location = New System.Drawing.Point(227, 15)
        Me.radRemoveBuchung.Name = "radRemoveBuchung"
        Me.radRemoveBuchung.Size = New System.Drawing.Size(211, 39)
        Me.radRemoveBuchung.TabIndex = 1
        Me.radRemoveBuchung.TabStop = True
        Me.radRemoveBuchung.Text = "Bestehende Buchung entfernen"
        Me.radRemoveBuchung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radRemoveBuchung.UseVisualStyleBackColor = True
        '
        'radAddBuchung
        '
        Me.radAddBuchung.Appearance = System.Windows.Forms.Appearance.Button
        Me.radAddBuchung.Image = My.Resources.Resources.Add_32x32
        Me.radAddBuchung.Location = New System.Drawing.Point(28, 15)
        Me.radAddBuchung.Name = "radAddBuchung"
        Me.radAddBuchung.Size = New System.Drawing.Size(193, 39)
        Me.radAddBuchung.TabIndex = 0
        Me.radAddBuchung.TabStop = True
        Me.radAddBuchung.Text = "Neue Buchung hinzufügen"
        Me.radAddBuchung.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radAddBuchung.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.chkPrepareMasks)
        Me.GroupBox3.Location = New System.Drawing.Point(14, 89)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(660, 56)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Vorbereitung"
        '
        'chkPrepareMasks
        '
        Me.chkPrepareMasks.AutoSize = True
        Me.chkPrepareMasks.Location = New System.Drawing.Point(28, 20)
        Me.chkPrepareMasks.Name = "chkPrepareMasks"
        Me.chkPrepareMasks.Size = New System.Drawing.Size(285, 17)
        Me.chkPrepareMasks.TabIndex = 0
        Me.chkPrepareMasks.Text = "Vor Beginn alle Markierungen der Sichtbaren entfernen"
        Me.chkPrepareMasks.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.radMarksRemoveMarkWhenDone)
        Me.GroupBox4.Controls.Add(Me.radMarksSetMarkWhenDone)
        Me.GroupBox4.Controls.Add(Me.radMarksNoChange)
        Me.GroupBox4.Location = New System.Drawing.Point(14, 580)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(660, 78)
        Me.GroupBox4.TabIndex = 5
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Markierung: Nach erfolgreichem Hinzufügen / Entfernen / Suchen"
        '
        'radMarksRemoveMarkWhenDone
        '
        Me.radMarksRemoveMarkWhenDone.Appearance = System.Windows.Forms.Appearance.Button
        Me.radMarksRemoveMarkWhenDone.Image = My.Resources.Resources.delete_16x161
        Me.radMarksRemoveMarkWhenDone.Location = New System.Drawing.Point(444, 34)
        Me.radMarksRemoveMarkWhenDone.Name = "radMarksRemoveMarkWhenDone"
        Me.radMarksRemoveMarkWhenDone.Size = New System.Drawing.Size(199, 31)
        Me.radMarksRemoveMarkWhenDone.TabIndex = 2
        Me.radMarksRemoveMarkWhenDone.TabStop = True
        Me.radMarksRemoveMarkWhenDone.Text = "Markierung Entfernen"
        Me.radMarksRemoveMarkWhenDone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radMarksRemoveMarkWhenDone.UseVisualStyleBackColor = True
        '
        'radMarksSetMarkWhenDone
        '
        Me.radMarksSetMarkWhenDone.Appearance = System.Windows.Forms.Appearance.Button
        Me.radMarksSetMarkWhenDone.Image = My.Resources.Resources.Add_16x16
        Me.radMarksSetMarkWhenDone.Location = New System.Drawing.Point(227, 34)
        Me.radMarksSetMarkWhenDone.Name = "radMarksSetMarkWhenDone"
        Me.radMarksSetMarkWhenDone.Size = New System.Drawing.Size(211, 31)
        Me.radMarksSetMarkWhenDone.TabIndex = 1
        Me.radMarksSetMarkWhenDone.TabStop = True
        Me.radMarksSetMarkWhenDone.Text = "Markierung setzen"
        Me.radMarksSetMarkWhenDone.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radMarksSetMarkWhenDone.UseVisualStyleBackColor = True
        '
        'radMarksNoChange
        '
        Me.radMarksNoChange.Appearance = System.Windows.Forms.Appearance.Button
        Me.radMarksNoChange.Image = My.Resources.Resources.shield_16
        Me.radMarksNoChange.Location = New System.Drawing.Point(28, 34)
        Me.radMarksNoChange.Name = "radMarksNoChange"
        Me.radMarksNoChange.Size = New System.Drawing.Size(193, 31)
        Me.radMarksNoChange.TabIndex = 0
        Me.radMarksNoChange.TabStop = True
        Me.radMarksNoChange.Text = "Markierungen nicht ändern"
        Me.radMarksNoChange.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.radMarksNoChange.UseVisualStyleBackColor = True
        '
        'frmBatchBuchung
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(686, 706)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmBatchBuchung"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Buchung zu allen sichtbaren hinzufügen"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picHeute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents dtpDatum As DateTimePicker
    Friend WithEvents cboBuchungsTyp As ComboBox
    Friend WithEvents txtBetrag As TextBox
    Friend WithEvents txtBezeichnung As TextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lblBetrag As Label
    Friend WithEvents Label5 As Label
    Friend WithEvents picHeute As PictureBox
    Friend WithEvents lblInfo As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents UcEditInterestChange1 As ucEditInterestChange
    Friend WithEvents chkVerzinsungWieInFA As CheckBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents radFindBuchung As RadioButton
    Friend WithEvents radRemoveBuchung As RadioButton
    Friend WithEvents radAddBuchung As RadioButton
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents chkPrepareMasks As CheckBox
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents radMarksRemoveMarkWhenDone As RadioButton
    Friend WithEvents radMarksSetMarkWhenDone As RadioButton
    Friend WithEvents radMarksNoChange As RadioButton
    Friend WithEvents TextBox1 As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblBis As Label
    Friend WithEvents DateTimePicker1 As DateTimePicker
End Class
