<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucEditBuchung
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucEditBuchung))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.lblReminderDate = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.picReminderDate = New System.Windows.Forms.PictureBox()
        Me.lblDebitDate = New System.Windows.Forms.Label()
        Me.dtpDebitDate = New System.Windows.Forms.DateTimePicker()
        Me.panelHfInfo = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picHeute = New System.Windows.Forms.PictureBox()
        Me.dtpDatum = New System.Windows.Forms.DateTimePicker()
        Me.btnHeute = New System.Windows.Forms.Button()
        Me.UcEditReferences1 = New GARDALOR.FA367.Application.ucEditReferences()
        Me.btnCalc = New System.Windows.Forms.Button()
        Me.UcEditInterestChange1 = New GARDALOR.FA367.Application.ucEditInterestChange()
        Me.UcEditAddInterest1 = New GARDALOR.FA367.Application.ucEditAddInterest()
        Me.cboBezeichnung = New System.Windows.Forms.ComboBox()
        Me.btnNext = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.txtBetrag = New System.Windows.Forms.TextBox()
        Me.lblBetrag = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.cboBuchungsTyp = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.UcEditAddInterestInfo1 = New GARDALOR.FA367.Application.ucEditAddInterestInfo()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        CType(Me.picReminderDate, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panelHfInfo.SuspendLayout()
        CType(Me.picHeute, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.lblReminderDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.picReminderDate)
        Me.GroupBox1.Controls.Add(Me.lblDebitDate)
        Me.GroupBox1.Controls.Add(Me.dtpDebitDate)
        Me.GroupBox1.Controls.Add(Me.panelHfInfo)
        Me.GroupBox1.Controls.Add(Me.dtpDatum)
        Me.GroupBox1.Controls.Add(Me.btnHeute)
        Me.GroupBox1.Controls.Add(Me.UcEditReferences1)
        Me.GroupBox1.Controls.Add(Me.btnCalc)
        Me.GroupBox1.Controls.Add(Me.UcEditInterestChange1)
        Me.GroupBox1.Controls.Add(Me.UcEditAddInterest1)
        Me.GroupBox1.Controls.Add(Me.cboBezeichnung)
        Me.GroupBox1.Controls.Add(Me.btnNext)
        Me.GroupBox1.Controls.Add(Me.btnOK)
        Me.GroupBox1.Controls.Add(Me.btnCancel)
        Me.GroupBox1.Controls.Add(Me.txtBetrag)
        Me.GroupBox1.Controls.Add(Me.lblBetrag)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.cboBuchungsTyp)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.UcEditAddInterestInfo1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.ForeColor = System.Drawing.Color.Black
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox1.Size = New System.Drawing.Size(673, 386)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Buchung bearbeiten"
        '
        'lblReminderDate
        '
        Me.lblReminderDate.AutoSize = True
        Me.lblReminderDate.ForeColor = System.Drawing.Color.Black
        Me.lblReminderDate.Location = New System.Drawing.Point(148, 360)
        Me.lblReminderDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblReminderDate.Name = "lblReminderDate"
        Me.lblReminderDate.Size = New System.Drawing.Size(0, 13)
        Me.lblReminderDate.TabIndex = 23
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.Black
        Me.Label5.Location = New System.Drawing.Point(58, 360)
        Me.Label5.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 22
        Me.Label5.Text = "&Wiedervorlage"
        Me.Label5.Visible = False
        '
        'picReminderDate
        '
        Me.picReminderDate.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.picReminderDate.Image = My.Resources.Resources.today_32x32
        Me.picReminderDate.Location = New System.Drawing.Point(10, 349)
        Me.picReminderDate.Name = "picReminderDate"
        Me.picReminderDate.Size = New System.Drawing.Size(34, 32)
        Me.picReminderDate.TabIndex = 21
        Me.picReminderDate.TabStop = False
        Me.picReminderDate.Visible = False
        '
        'lblDebitDate
        '
        Me.lblDebitDate.AutoSize = True
        Me.lblDebitDate.ForeColor = System.Drawing.Color.Black
        Me.lblDebitDate.Location = New System.Drawing.Point(82, 51)
        Me.lblDebitDate.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblDebitDate.Name = "lblDebitDate"
        Me.lblDebitDate.Size = New System.Drawing.Size(157, 13)
        Me.lblDebitDate.TabIndex = 2
        Me.lblDebitDate.Text = "&Forderungs-/Rechnungs-Datum"
        Me.lblDebitDate.Visible = False
        '
        'dtpDebitDate
        '
        Me.dtpDebitDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDebitDate.Location = New System.Drawing.Point(243, 49)
        Me.dtpDebitDate.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDebitDate.Name = "dtpDebitDate"
        Me.dtpDebitDate.ShowCheckBox = True
        Me.dtpDebitDate.Size = New System.Drawing.Size(94, 20)
        Me.dtpDebitDate.TabIndex = 3
        Me.ToolTip1.SetToolTip(Me.dtpDebitDate, "Bei Forderungen, z.B. das Rechnungen) geben Sie hier das Entstehungsdatum der For" &
        "derung ein, z.B. das Rechnungsdatum.")
        Me.dtpDebitDate.Visible = False
        '
        'panelHfInfo
        '
        Me.panelHfInfo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.panelHfInfo.Controls.Add(Me.Label4)
        Me.panelHfInfo.Controls.Add(Me.picHeute)
        Me.panelHfInfo.Location = New System.Drawing.Point(5, 135)
        Me.panelHfInfo.Margin = New System.Windows.Forms.Padding(2)
        Me.panelHfInfo.Name = "panelHfInfo"
        Me.panelHfInfo.Size = New System.Drawing.Size(659, 202)
        Me.panelHfInfo.TabIndex = 14
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Navy
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(659, 224)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picHeute
        '
        Me.picHeute.Image = My.Resources.Resources.calendar
        Me.picHeute.Location = New System.Drawing.Point(3, 0)
        Me.picHeute.Margin = New System.Windows.Forms.Padding(2)
        Me.picHeute.Name = "picHeute"
        Me.picHeute.Size = New System.Drawing.Size(12, 13)
        Me.picHeute.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picHeute.TabIndex = 15
        Me.picHeute.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picHeute, "Heutiges Datum eintragen")
        Me.picHeute.Visible = False
        '
        'dtpDatum
        '
        Me.dtpDatum.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpDatum.Location = New System.Drawing.Point(6, 107)
        Me.dtpDatum.Margin = New System.Windows.Forms.Padding(2)
        Me.dtpDatum.Name = "dtpDatum"
        Me.dtpDatum.Size = New System.Drawing.Size(77, 20)
        Me.dtpDatum.TabIndex = 6
        Me.ToolTip1.SetToolTip(Me.dtpDatum, "Bei Forderungen (z.B. Rechnungen) geben Sie hier das Datum der FÄLLIGKEIT der For" &
        "derung ein.")
        '
        'btnHeute
        '
        Me.btnHeute.AutoSize = True
        Me.btnHeute.Location = New System.Drawing.Point(41, 84)
        Me.btnHeute.Margin = New System.Windows.Forms.Padding(2)
        Me.btnHeute.Name = "btnHeute"
        Me.btnHeute.Size = New System.Drawing.Size(44, 23)
        Me.btnHeute.TabIndex = 4
        Me.btnHeute.Text = "&heute"
        Me.ToolTip1.SetToolTip(Me.btnHeute, "Beim Klick auf diesen Button wird das heutige Datum eingestellt")
        Me.btnHeute.UseVisualStyleBackColor = True
        '
        'UcEditReferences1
        '
        Me.UcEditReferences1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcEditReferences1.Location = New System.Drawing.Point(4, 135)
        Me.UcEditReferences1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcEditReferences1.Name = "UcEditReferences1"
        Me.UcEditReferences1.Size = New System.Drawing.Size(662, 202)
        Me.UcEditReferences1.TabIndex = 13
        Me.ToolTip1.SetToolTip(Me.UcEditReferences1, "Wenn Sie nicht nach § 367 verrechnen wollen, wählen Sie hier zunächst die Gruppe " &
        "aus und dann ggf. die einzelne(n) Forderung(en) auf die verrechnet werden soll.")
        '
        'btnCalc
        '
        Me.btnCalc.Image = My.Resources.Resources.calculator
        Me.btnCalc.Location = New System.Drawing.Point(85, 92)
        Me.btnCalc.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCalc.Name = "btnCalc"
        Me.btnCalc.Size = New System.Drawing.Size(26, 33)
        Me.btnCalc.TabIndex = 7
        Me.ToolTip1.SetToolTip(Me.btnCalc, "Nutzen Sie den Taschenrechner, um z.B. Brutto/Netto - Berechnungen durchzuführen" &
        ".")
        Me.btnCalc.UseVisualStyleBackColor = True
        Me.btnCalc.Visible = False
        '
        'UcEditInterestChange1
        '
        Me.UcEditInterestChange1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcEditInterestChange1.Location = New System.Drawing.Point(363, 12)
        Me.UcEditInterestChange1.Margin = New System.Windows.Forms.Padding(1)
        Me.UcEditInterestChange1.Name = "UcEditInterestChange1"
        Me.UcEditInterestChange1.posting = Nothing
        Me.UcEditInterestChange1.Size = New System.Drawing.Size(301, 115)
        Me.UcEditInterestChange1.TabIndex = 12
        Me.UcEditInterestChange1.Title = "&Verzinsung Forderung"
        Me.ToolTip1.SetToolTip(Me.UcEditInterestChange1, "Wählen Sie hier den Zinssatz aus, mit dem die Forderung / die Kosten verzinst wer" &
        "den soll(en)")
        '
        'UcEditAddInterest1
        '
        Me.UcEditAddInterest1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcEditAddInterest1.Location = New System.Drawing.Point(6, 135)
        Me.UcEditAddInterest1.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.UcEditAddInterest1.Name = "UcEditAddInterest1"
        Me.UcEditAddInterest1.Size = New System.Drawing.Size(658, 202)
        Me.UcEditAddInterest1.TabIndex = 20
        Me.UcEditAddInterest1.Visible = False
        '
        'cboBezeichnung
        '
        Me.cboBezeichnung.FormattingEnabled = True
        Me.cboBezeichnung.Items.AddRange(New Object() {"Anwaltskosten", "EMA-Auskunft", "Gerichtskosten", "Gerichtsvollzieherkosten", "Sonstige Kosten"})
        Me.cboBezeichnung.Location = New System.Drawing.Point(192, 107)
        Me.cboBezeichnung.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBezeichnung.Name = "cboBezeichnung"
        Me.cboBezeichnung.Size = New System.Drawing.Size(146, 21)
        Me.cboBezeichnung.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.cboBezeichnung, "Hier können Sie eine Bezeichnung für die Buchung eingeben. Diese können Sie frei " &
        "wählen, z.B. ""Rechnung Nr xxx vom 01.05.2015""")
        '
        'btnNext
        '
        Me.btnNext.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNext.ForeColor = System.Drawing.Color.Black
        Me.btnNext.Image = My.Resources.Resources.plus_16
        Me.btnNext.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNext.Location = New System.Drawing.Point(329, 351)
        Me.btnNext.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNext.Name = "btnNext"
        Me.btnNext.Size = New System.Drawing.Size(111, 30)
        Me.btnNext.TabIndex = 14
        Me.btnNext.Text = ">> &Nächste"
        Me.ToolTip1.SetToolTip(Me.btnNext, "Wählen Sie ""+ Nächste"", wenn Sie weitere Buchungen erfassen wollen. Ansonsten wä" &
        "hlen Sie einfach ""OK"", dann wird dieser Dialog geschlossen.")
        Me.btnNext.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ForeColor = System.Drawing.Color.Black
        Me.btnOK.Image = My.Resources.Resources.Haekchen24
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(441, 351)
        Me.btnOK.Margin = New System.Windows.Forms.Padding(2)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(117, 30)
        Me.btnOK.TabIndex = 15
        Me.btnOK.Text = "OK"
        Me.ToolTip1.SetToolTip(Me.btnOK, """OK"" übernimmt Änderungen an der aktuellen Buchung und schließt die Bearbeitung.")
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ForeColor = System.Drawing.Color.Black
        Me.btnCancel.Image = My.Resources.Resources.block_24
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(559, 351)
        Me.btnCancel.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(105, 30)
        Me.btnCancel.TabIndex = 16
        Me.btnCancel.Text = "    Abbrechen"
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Wenn Sie Änderungen an der aktuellen Buchung nicht speichern wollen, gehen Sie au" &
        "f Abbrechen. Alle Änderungen zu dieser Buchung werden dann verworfen.")
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'txtBetrag
        '
        Me.txtBetrag.Location = New System.Drawing.Point(113, 107)
        Me.txtBetrag.Margin = New System.Windows.Forms.Padding(2)
        Me.txtBetrag.Name = "txtBetrag"
        Me.txtBetrag.Size = New System.Drawing.Size(78, 20)
        Me.txtBetrag.TabIndex = 9
        Me.txtBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblBetrag
        '
        Me.lblBetrag.AutoSize = True
        Me.lblBetrag.ForeColor = System.Drawing.Color.Black
        Me.lblBetrag.Location = New System.Drawing.Point(110, 89)
        Me.lblBetrag.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBetrag.Name = "lblBetrag"
        Me.lblBetrag.Size = New System.Drawing.Size(38, 13)
        Me.lblBetrag.TabIndex = 8
        Me.lblBetrag.Text = "&Betrag"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Black
        Me.Label3.Location = New System.Drawing.Point(190, 89)
        Me.Label3.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Be&zeichnung"
        '
        'cboBuchungsTyp
        '
        Me.cboBuchungsTyp.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBuchungsTyp.FormattingEnabled = True
        Me.cboBuchungsTyp.Location = New System.Drawing.Point(112, 21)
        Me.cboBuchungsTyp.Margin = New System.Windows.Forms.Padding(2)
        Me.cboBuchungsTyp.Name = "cboBuchungsTyp"
        Me.cboBuchungsTyp.Size = New System.Drawing.Size(225, 21)
        Me.cboBuchungsTyp.TabIndex = 1
        Me.ToolTip1.SetToolTip(Me.cboBuchungsTyp, "Der Buchungstyp entscheidet, wie ein Betrag verbucht wird. Je nach Buchungstyp än" &
        "dern sich die Optionen bei der Bearbeitung der Buchung.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(6, 21)
        Me.Label2.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(76, 13)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "Buchungs-&Typ"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(6, 89)
        Me.Label1.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "&Datum"
        '
        'UcEditAddInterestInfo1
        '
        Me.UcEditAddInterestInfo1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcEditAddInterestInfo1.Location = New System.Drawing.Point(363, 13)
        Me.UcEditAddInterestInfo1.Margin = New System.Windows.Forms.Padding(2, 3, 2, 3)
        Me.UcEditAddInterestInfo1.Name = "UcEditAddInterestInfo1"
        Me.UcEditAddInterestInfo1.posting = Nothing
        Me.UcEditAddInterestInfo1.Size = New System.Drawing.Size(303, 114)
        Me.UcEditAddInterestInfo1.TabIndex = 18
        Me.UcEditAddInterestInfo1.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ucEditBuchung
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "ucEditBuchung"
        Me.Size = New System.Drawing.Size(673, 386)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.picReminderDate, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panelHfInfo.ResumeLayout(False)
        CType(Me.picHeute, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents lblBetrag As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents cboBuchungsTyp As ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents dtpDatum As DateTimePicker
    Friend WithEvents Label1 As Label
    Friend WithEvents txtBetrag As TextBox
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents btnNext As Button
    Friend WithEvents cboBezeichnung As ComboBox
    Friend WithEvents UcEditReferences1 As ucEditReferences
    Friend WithEvents UcEditInterestChange1 As ucEditInterestChange
    Friend WithEvents btnCalc As Button
    Friend WithEvents panelHfInfo As Panel
    Friend WithEvents Label4 As Label
    Friend WithEvents picHeute As PictureBox
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnHeute As Button
    Friend WithEvents UcEditAddInterest1 As ucEditAddInterest
    Friend WithEvents UcEditAddInterestInfo1 As ucEditAddInterestInfo
    Friend WithEvents lblDebitDate As Label
    Friend WithEvents dtpDebitDate As DateTimePicker
    Friend WithEvents picReminderDate As PictureBox
    Friend WithEvents lblReminderDate As Label
    Friend WithEvents Label5 As Label
End Class
