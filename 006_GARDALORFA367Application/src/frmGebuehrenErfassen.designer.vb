Partial Class frmGebuehrenErfassen
    Inherits System.Windows.Forms.Form

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        btnOK = New Button()
        btnCancel = New Button()
        Label1 = New Label()
        chkAnwaltskosten = New CheckBox()
        chkGerichtskosten = New CheckBox()
        lblStreitwertGegenstandswert = New Label()
        radInstanz1 = New RadioButton()
        radInstanz2 = New RadioButton()
        radInstanz3 = New RadioButton()
        Label3 = New Label()
        chkAnwaltskostenFestgesetzt = New CheckBox()
        txtAnwaltsgebuehr = New TextBox()
        txtGerichtsGebuehr = New TextBox()
        Label4 = New Label()
        Label5 = New Label()
        lblSubText = New Label()
        dtpBuchungsDatum = New DateTimePicker()
        Label7 = New Label()
        PanelStreitWertInstanzen = New Panel()
        txtStreitwert = New DevExpress.XtraEditors.TextEdit()
        radVollstreckungsbescheid = New RadioButton()
        radMahnbescheid = New RadioButton()
        radAussergerichtlicheMahnung = New RadioButton()
        lblGebuehrRVG = New Label()
        Label9 = New Label()
        PanelAnwaltsKosten = New Panel()
        txtStrwEinigungsGebühr = New DevExpress.XtraEditors.TextEdit()
        spinEinigungsGebühr = New DevExpress.XtraEditors.SpinEdit()
        lblEinigungsGebühr = New Label()
        chkEinigungsGebühr = New CheckBox()
        Label18 = New Label()
        GroupBox1 = New GroupBox()
        lblSummeNetto = New Label()
        Label14 = New Label()
        lblUmsatzSteuer = New Label()
        spinMwSt = New DevExpress.XtraEditors.SpinEdit()
        chkMwSt = New CheckBox()
        txtStrwAuslagenpauschale = New DevExpress.XtraEditors.TextEdit()
        txtStrwAnrechnungVerfahrensgebühr = New DevExpress.XtraEditors.TextEdit()
        txtStrwAnrechnungGeschäftsgebühr = New DevExpress.XtraEditors.TextEdit()
        txtStrwTerminsgebühr = New DevExpress.XtraEditors.TextEdit()
        txtStrwErhöhungsGebühr = New DevExpress.XtraEditors.TextEdit()
        txtStrwVerfahrensGebühr = New DevExpress.XtraEditors.TextEdit()
        txtStrwGeschäftsgebühr = New DevExpress.XtraEditors.TextEdit()
        SpinAuslagenpauschale = New DevExpress.XtraEditors.SpinEdit()
        GroupBox4 = New GroupBox()
        SpinAnrechnungVerfahrensgebühr = New DevExpress.XtraEditors.SpinEdit()
        spinAnrechnungGeschäftsgebühr = New DevExpress.XtraEditors.SpinEdit()
        spinTerminsGebühr = New DevExpress.XtraEditors.SpinEdit()
        spinErhöhungsGebühr = New DevExpress.XtraEditors.SpinEdit()
        spinVerfahrensGebühr = New DevExpress.XtraEditors.SpinEdit()
        SpinGeschäftsgebühr = New DevExpress.XtraEditors.SpinEdit()
        lblAuslagenPauschale = New Label()
        chkAuslagenpauschale = New CheckBox()
        lblZwischenSumme = New Label()
        Label27 = New Label()
        GroupBox3 = New GroupBox()
        lblAnrechnungVerfahrensgebühr = New Label()
        lblAnrechnungGeschäftsgebühr = New Label()
        chkAnrechnungGeschäftsgebühr = New CheckBox()
        Label23 = New Label()
        chkAnrechnungVerfahrensgebühr = New CheckBox()
        Label24 = New Label()
        lblTerminsgebühr = New Label()
        lblErhöhungsgebühr = New Label()
        lblVerfahrensgebühr = New Label()
        lblGeschäftsgebühr = New Label()
        chkTerminsgebühr = New CheckBox()
        Label17 = New Label()
        chkGeschäftsgebühr = New CheckBox()
        Label16 = New Label()
        chkErhöhungsgebühr = New CheckBox()
        Label15 = New Label()
        chkVerfahrensgebühr = New CheckBox()
        Label13 = New Label()
        txtBuchungstextAnwaltsgebuehr = New TextBox()
        lblBuchungsText = New Label()
        cboRVG = New ComboBox()
        PanelGerichtsKosten = New Panel()
        numGerichtsGebuehrFaktor = New DevExpress.XtraEditors.SpinEdit()
        txtBuchungstextGerichtskosten = New TextBox()
        lblBuchungsTextGerichtskosten = New Label()
        Label8 = New Label()
        cboGKG = New ComboBox()
        PanelBuchungsDatum = New Panel()
        btnCopySheet = New DevExpress.XtraEditors.SimpleButton()
        PanelStreitWertInstanzen.SuspendLayout()
        CType(txtStreitwert.Properties, ComponentModel.ISupportInitialize).BeginInit()
        PanelAnwaltsKosten.SuspendLayout()
        CType(txtStrwEinigungsGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinEinigungsGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinMwSt.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwAuslagenpauschale.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwAnrechnungVerfahrensgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwAnrechnungGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwTerminsgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwErhöhungsGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwVerfahrensGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(txtStrwGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(SpinAuslagenpauschale.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(SpinAnrechnungVerfahrensgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinAnrechnungGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinTerminsGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinErhöhungsGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(spinVerfahrensGebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        CType(SpinGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).BeginInit()
        PanelGerichtsKosten.SuspendLayout()
        CType(numGerichtsGebuehrFaktor.Properties, ComponentModel.ISupportInitialize).BeginInit()
        PanelBuchungsDatum.SuspendLayout()
        SuspendLayout()
        ' 
        ' btnOK
        ' 
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnOK.DialogResult = DialogResult.OK
        btnOK.Image = My.Resources.Resources.Haekchen24
        btnOK.ImageAlign = ContentAlignment.MiddleLeft
        btnOK.Location = New Point(352, 672)
        btnOK.Margin = New Padding(2)
        btnOK.Name = "btnOK"
        btnOK.Size = New Size(99, 31)
        btnOK.TabIndex = 59
        btnOK.Text = "     Eintragen"
        btnOK.UseVisualStyleBackColor = True
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.Image = My.Resources.Resources.block_24
        btnCancel.ImageAlign = ContentAlignment.MiddleLeft
        btnCancel.Location = New Point(459, 672)
        btnCancel.Margin = New Padding(2)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(101, 31)
        btnCancel.TabIndex = 60
        btnCancel.Text = "    Abbrechen"
        btnCancel.UseVisualStyleBackColor = True
        ' 
        ' Label1
        ' 
        Label1.AutoSize = True
        Label1.Font = New Font("Microsoft Sans Serif", 9.75F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label1.Location = New Point(8, 10)
        Label1.Margin = New Padding(2, 0, 2, 0)
        Label1.Name = "Label1"
        Label1.Size = New Size(262, 16)
        Label1.TabIndex = 0
        Label1.Text = "Anwaltsgebühren und Gerichtskosten"
        ' 
        ' chkAnwaltskosten
        ' 
        chkAnwaltskosten.AutoSize = True
        chkAnwaltskosten.Checked = True
        chkAnwaltskosten.CheckState = CheckState.Checked
        chkAnwaltskosten.Location = New Point(7, 8)
        chkAnwaltskosten.Margin = New Padding(2)
        chkAnwaltskosten.Name = "chkAnwaltskosten"
        chkAnwaltskosten.Size = New Size(95, 17)
        chkAnwaltskosten.TabIndex = 17
        chkAnwaltskosten.Text = "Anwaltskosten"
        chkAnwaltskosten.UseVisualStyleBackColor = True
        ' 
        ' chkGerichtskosten
        ' 
        chkGerichtskosten.AutoSize = True
        chkGerichtskosten.Checked = True
        chkGerichtskosten.CheckState = CheckState.Checked
        chkGerichtskosten.Location = New Point(6, 9)
        chkGerichtskosten.Margin = New Padding(2)
        chkGerichtskosten.Name = "chkGerichtskosten"
        chkGerichtskosten.Size = New Size(97, 17)
        chkGerichtskosten.TabIndex = 51
        chkGerichtskosten.Text = "Gerichtskosten"
        chkGerichtskosten.UseVisualStyleBackColor = True
        ' 
        ' lblStreitwertGegenstandswert
        ' 
        lblStreitwertGegenstandswert.AutoSize = True
        lblStreitwertGegenstandswert.Location = New Point(5, 10)
        lblStreitwertGegenstandswert.Margin = New Padding(2, 0, 2, 0)
        lblStreitwertGegenstandswert.Name = "lblStreitwertGegenstandswert"
        lblStreitwertGegenstandswert.Size = New Size(145, 13)
        lblStreitwertGegenstandswert.TabIndex = 8
        lblStreitwertGegenstandswert.Text = "Streitwert / Gegenstandswert"
        ' 
        ' radInstanz1
        ' 
        radInstanz1.AutoSize = True
        radInstanz1.Checked = True
        radInstanz1.Location = New Point(449, 25)
        radInstanz1.Margin = New Padding(2)
        radInstanz1.Name = "radInstanz1"
        radInstanz1.Size = New Size(68, 17)
        radInstanz1.TabIndex = 14
        radInstanz1.TabStop = True
        radInstanz1.Text = "I. Instanz"
        radInstanz1.UseVisualStyleBackColor = True
        ' 
        ' radInstanz2
        ' 
        radInstanz2.AutoSize = True
        radInstanz2.Location = New Point(449, 43)
        radInstanz2.Margin = New Padding(2)
        radInstanz2.Name = "radInstanz2"
        radInstanz2.Size = New Size(71, 17)
        radInstanz2.TabIndex = 15
        radInstanz2.Text = "II. Instanz"
        radInstanz2.UseVisualStyleBackColor = True
        ' 
        ' radInstanz3
        ' 
        radInstanz3.AutoSize = True
        radInstanz3.Location = New Point(449, 61)
        radInstanz3.Margin = New Padding(2)
        radInstanz3.Name = "radInstanz3"
        radInstanz3.Size = New Size(74, 17)
        radInstanz3.TabIndex = 16
        radInstanz3.Text = "III. Instanz"
        radInstanz3.UseVisualStyleBackColor = True
        ' 
        ' Label3
        ' 
        Label3.AutoSize = True
        Label3.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label3.Location = New Point(322, 333)
        Label3.Margin = New Padding(2, 0, 2, 0)
        Label3.Name = "Label3"
        Label3.Size = New Size(98, 13)
        Label3.TabIndex = 47
        Label3.Text = "Summe / Betrag"
        ' 
        ' chkAnwaltskostenFestgesetzt
        ' 
        chkAnwaltskostenFestgesetzt.AutoSize = True
        chkAnwaltskostenFestgesetzt.Location = New Point(104, 333)
        chkAnwaltskostenFestgesetzt.Margin = New Padding(2)
        chkAnwaltskostenFestgesetzt.Name = "chkAnwaltskostenFestgesetzt"
        chkAnwaltskostenFestgesetzt.Size = New Size(135, 17)
        chkAnwaltskostenFestgesetzt.TabIndex = 46
        chkAnwaltskostenFestgesetzt.Text = "Kosten sind &festgesetzt"
        chkAnwaltskostenFestgesetzt.UseVisualStyleBackColor = True
        ' 
        ' txtAnwaltsgebuehr
        ' 
        txtAnwaltsgebuehr.Location = New Point(442, 331)
        txtAnwaltsgebuehr.Margin = New Padding(2)
        txtAnwaltsgebuehr.Name = "txtAnwaltsgebuehr"
        txtAnwaltsgebuehr.Size = New Size(72, 20)
        txtAnwaltsgebuehr.TabIndex = 48
        txtAnwaltsgebuehr.TextAlign = HorizontalAlignment.Right
        ' 
        ' txtGerichtsGebuehr
        ' 
        txtGerichtsGebuehr.Location = New Point(446, 32)
        txtGerichtsGebuehr.Margin = New Padding(2)
        txtGerichtsGebuehr.Name = "txtGerichtsGebuehr"
        txtGerichtsGebuehr.Size = New Size(67, 20)
        txtGerichtsGebuehr.TabIndex = 56
        txtGerichtsGebuehr.TextAlign = HorizontalAlignment.Right
        ' 
        ' Label4
        ' 
        Label4.AutoSize = True
        Label4.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label4.Location = New Point(344, 35)
        Label4.Margin = New Padding(2, 0, 2, 0)
        Label4.Name = "Label4"
        Label4.Size = New Size(98, 13)
        Label4.TabIndex = 39
        Label4.Text = "Summe / Betrag"
        ' 
        ' Label5
        ' 
        Label5.AutoSize = True
        Label5.Location = New Point(266, 10)
        Label5.Margin = New Padding(2, 0, 2, 0)
        Label5.Name = "Label5"
        Label5.Size = New Size(82, 13)
        Label5.TabIndex = 10
        Label5.Text = "Schritt / Instanz"
        ' 
        ' lblSubText
        ' 
        lblSubText.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        lblSubText.Location = New Point(9, 31)
        lblSubText.Margin = New Padding(2, 0, 2, 0)
        lblSubText.Name = "lblSubText"
        lblSubText.Size = New Size(552, 27)
        lblSubText.TabIndex = 1
        lblSubText.Text = "Lassen Sie mit Hilfe dieses Dialogs das Programm die Anwalts- und Gerichtskosten berechnen und eintragen."
        ' 
        ' dtpBuchungsDatum
        ' 
        dtpBuchungsDatum.Format = DateTimePickerFormat.[Short]
        dtpBuchungsDatum.Location = New Point(128, 8)
        dtpBuchungsDatum.Margin = New Padding(2)
        dtpBuchungsDatum.Name = "dtpBuchungsDatum"
        dtpBuchungsDatum.Size = New Size(76, 20)
        dtpBuchungsDatum.TabIndex = 7
        ' 
        ' Label7
        ' 
        Label7.AutoSize = True
        Label7.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label7.Location = New Point(5, 11)
        Label7.Margin = New Padding(2, 0, 2, 0)
        Label7.Name = "Label7"
        Label7.Size = New Size(97, 13)
        Label7.TabIndex = 6
        Label7.Text = "Buchungsdatum"
        ' 
        ' PanelStreitWertInstanzen
        ' 
        PanelStreitWertInstanzen.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        PanelStreitWertInstanzen.BackColor = Color.FromArgb(CByte(241), CByte(254), CByte(214))
        PanelStreitWertInstanzen.Controls.Add(txtStreitwert)
        PanelStreitWertInstanzen.Controls.Add(radVollstreckungsbescheid)
        PanelStreitWertInstanzen.Controls.Add(radMahnbescheid)
        PanelStreitWertInstanzen.Controls.Add(radAussergerichtlicheMahnung)
        PanelStreitWertInstanzen.Controls.Add(lblGebuehrRVG)
        PanelStreitWertInstanzen.Controls.Add(Label9)
        PanelStreitWertInstanzen.Controls.Add(lblStreitwertGegenstandswert)
        PanelStreitWertInstanzen.Controls.Add(radInstanz1)
        PanelStreitWertInstanzen.Controls.Add(radInstanz2)
        PanelStreitWertInstanzen.Controls.Add(Label5)
        PanelStreitWertInstanzen.Controls.Add(radInstanz3)
        PanelStreitWertInstanzen.Location = New Point(9, 97)
        PanelStreitWertInstanzen.Margin = New Padding(2)
        PanelStreitWertInstanzen.Name = "PanelStreitWertInstanzen"
        PanelStreitWertInstanzen.Size = New Size(551, 84)
        PanelStreitWertInstanzen.TabIndex = 3
        ' 
        ' txtStreitwert
        ' 
        txtStreitwert.Location = New Point(104, 24)
        txtStreitwert.Name = "txtStreitwert"
        txtStreitwert.Properties.Appearance.Options.UseTextOptions = True
        txtStreitwert.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStreitwert.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStreitwert.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStreitwert.Properties.EditFormat.FormatString = "#,##0.00"
        txtStreitwert.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        txtStreitwert.Size = New Size(99, 20)
        txtStreitwert.TabIndex = 9
        ' 
        ' radVollstreckungsbescheid
        ' 
        radVollstreckungsbescheid.AutoSize = True
        radVollstreckungsbescheid.Location = New Point(285, 61)
        radVollstreckungsbescheid.Margin = New Padding(2)
        radVollstreckungsbescheid.Name = "radVollstreckungsbescheid"
        radVollstreckungsbescheid.Size = New Size(137, 17)
        radVollstreckungsbescheid.TabIndex = 13
        radVollstreckungsbescheid.Text = "Vollstreckungsbescheid"
        radVollstreckungsbescheid.UseVisualStyleBackColor = True
        ' 
        ' radMahnbescheid
        ' 
        radMahnbescheid.AutoSize = True
        radMahnbescheid.Location = New Point(285, 43)
        radMahnbescheid.Margin = New Padding(2)
        radMahnbescheid.Name = "radMahnbescheid"
        radMahnbescheid.Size = New Size(135, 17)
        radMahnbescheid.TabIndex = 12
        radMahnbescheid.Text = "gerichtl. Mahnbescheid"
        radMahnbescheid.UseVisualStyleBackColor = True
        ' 
        ' radAussergerichtlicheMahnung
        ' 
        radAussergerichtlicheMahnung.AutoSize = True
        radAussergerichtlicheMahnung.Location = New Point(285, 25)
        radAussergerichtlicheMahnung.Margin = New Padding(2)
        radAussergerichtlicheMahnung.Name = "radAussergerichtlicheMahnung"
        radAussergerichtlicheMahnung.Size = New Size(154, 17)
        radAussergerichtlicheMahnung.TabIndex = 11
        radAussergerichtlicheMahnung.Text = "außergerichtliche Mahnung"
        radAussergerichtlicheMahnung.UseVisualStyleBackColor = True
        ' 
        ' lblGebuehrRVG
        ' 
        lblGebuehrRVG.AutoSize = True
        lblGebuehrRVG.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblGebuehrRVG.Location = New Point(148, 57)
        lblGebuehrRVG.Margin = New Padding(2, 0, 2, 0)
        lblGebuehrRVG.Name = "lblGebuehrRVG"
        lblGebuehrRVG.Size = New Size(37, 13)
        lblGebuehrRVG.TabIndex = 43
        lblGebuehrRVG.Text = "0,- € "
        lblGebuehrRVG.Visible = False
        ' 
        ' Label9
        ' 
        Label9.AutoSize = True
        Label9.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        Label9.ForeColor = Color.Navy
        Label9.Location = New Point(17, 57)
        Label9.Margin = New Padding(2, 0, 2, 0)
        Label9.Name = "Label9"
        Label9.Size = New Size(180, 13)
        Label9.TabIndex = 42
        Label9.Text = "1-fache Gebühr (nach RVG) = "
        Label9.Visible = False
        ' 
        ' PanelAnwaltsKosten
        ' 
        PanelAnwaltsKosten.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        PanelAnwaltsKosten.BackColor = Color.FromArgb(CByte(241), CByte(254), CByte(214))
        PanelAnwaltsKosten.Controls.Add(txtStrwEinigungsGebühr)
        PanelAnwaltsKosten.Controls.Add(spinEinigungsGebühr)
        PanelAnwaltsKosten.Controls.Add(lblEinigungsGebühr)
        PanelAnwaltsKosten.Controls.Add(chkEinigungsGebühr)
        PanelAnwaltsKosten.Controls.Add(Label18)
        PanelAnwaltsKosten.Controls.Add(GroupBox1)
        PanelAnwaltsKosten.Controls.Add(lblSummeNetto)
        PanelAnwaltsKosten.Controls.Add(Label14)
        PanelAnwaltsKosten.Controls.Add(lblUmsatzSteuer)
        PanelAnwaltsKosten.Controls.Add(spinMwSt)
        PanelAnwaltsKosten.Controls.Add(chkMwSt)
        PanelAnwaltsKosten.Controls.Add(txtStrwAuslagenpauschale)
        PanelAnwaltsKosten.Controls.Add(txtStrwAnrechnungVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(txtStrwAnrechnungGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(txtStrwTerminsgebühr)
        PanelAnwaltsKosten.Controls.Add(txtStrwErhöhungsGebühr)
        PanelAnwaltsKosten.Controls.Add(txtStrwVerfahrensGebühr)
        PanelAnwaltsKosten.Controls.Add(txtStrwGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(SpinAuslagenpauschale)
        PanelAnwaltsKosten.Controls.Add(GroupBox4)
        PanelAnwaltsKosten.Controls.Add(SpinAnrechnungVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(spinAnrechnungGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(spinTerminsGebühr)
        PanelAnwaltsKosten.Controls.Add(spinErhöhungsGebühr)
        PanelAnwaltsKosten.Controls.Add(spinVerfahrensGebühr)
        PanelAnwaltsKosten.Controls.Add(SpinGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(lblAuslagenPauschale)
        PanelAnwaltsKosten.Controls.Add(chkAuslagenpauschale)
        PanelAnwaltsKosten.Controls.Add(lblZwischenSumme)
        PanelAnwaltsKosten.Controls.Add(Label27)
        PanelAnwaltsKosten.Controls.Add(GroupBox3)
        PanelAnwaltsKosten.Controls.Add(lblAnrechnungVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(lblAnrechnungGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(chkAnrechnungGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(Label23)
        PanelAnwaltsKosten.Controls.Add(chkAnrechnungVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(Label24)
        PanelAnwaltsKosten.Controls.Add(lblTerminsgebühr)
        PanelAnwaltsKosten.Controls.Add(lblErhöhungsgebühr)
        PanelAnwaltsKosten.Controls.Add(lblVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(lblGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(chkTerminsgebühr)
        PanelAnwaltsKosten.Controls.Add(Label17)
        PanelAnwaltsKosten.Controls.Add(chkGeschäftsgebühr)
        PanelAnwaltsKosten.Controls.Add(Label16)
        PanelAnwaltsKosten.Controls.Add(chkErhöhungsgebühr)
        PanelAnwaltsKosten.Controls.Add(Label15)
        PanelAnwaltsKosten.Controls.Add(chkVerfahrensgebühr)
        PanelAnwaltsKosten.Controls.Add(Label13)
        PanelAnwaltsKosten.Controls.Add(txtBuchungstextAnwaltsgebuehr)
        PanelAnwaltsKosten.Controls.Add(lblBuchungsText)
        PanelAnwaltsKosten.Controls.Add(cboRVG)
        PanelAnwaltsKosten.Controls.Add(chkAnwaltskosten)
        PanelAnwaltsKosten.Controls.Add(Label3)
        PanelAnwaltsKosten.Controls.Add(chkAnwaltskostenFestgesetzt)
        PanelAnwaltsKosten.Controls.Add(txtAnwaltsgebuehr)
        PanelAnwaltsKosten.Location = New Point(9, 186)
        PanelAnwaltsKosten.Margin = New Padding(2)
        PanelAnwaltsKosten.Name = "PanelAnwaltsKosten"
        PanelAnwaltsKosten.Size = New Size(551, 383)
        PanelAnwaltsKosten.TabIndex = 4
        ' 
        ' txtStrwEinigungsGebühr
        ' 
        txtStrwEinigungsGebühr.Location = New Point(316, 134)
        txtStrwEinigungsGebühr.Name = "txtStrwEinigungsGebühr"
        txtStrwEinigungsGebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwEinigungsGebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwEinigungsGebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwEinigungsGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwEinigungsGebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwEinigungsGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwEinigungsGebühr.Size = New Size(80, 20)
        txtStrwEinigungsGebühr.TabIndex = 37
        ' 
        ' spinEinigungsGebühr
        ' 
        spinEinigungsGebühr.EditValue = New Decimal(New Integer() {10, 0, 0, 65536})
        spinEinigungsGebühr.Location = New Point(218, 134)
        spinEinigungsGebühr.Name = "spinEinigungsGebühr"
        spinEinigungsGebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinEinigungsGebühr.Properties.DisplayFormat.FormatString = "0.0"
        spinEinigungsGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinEinigungsGebühr.Properties.EditFormat.FormatString = "0.0"
        spinEinigungsGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinEinigungsGebühr.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        spinEinigungsGebühr.Properties.Mask.EditMask = "0.0"
        spinEinigungsGebühr.Properties.MaxValue = New Decimal(New Integer() {15, 0, 0, 65536})
        spinEinigungsGebühr.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.HideTextEditor
        spinEinigungsGebühr.Size = New Size(51, 20)
        spinEinigungsGebühr.TabIndex = 30
        ' 
        ' lblEinigungsGebühr
        ' 
        lblEinigungsGebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblEinigungsGebühr.Location = New Point(427, 134)
        lblEinigungsGebühr.Margin = New Padding(2, 0, 2, 0)
        lblEinigungsGebühr.Name = "lblEinigungsGebühr"
        lblEinigungsGebühr.Size = New Size(85, 20)
        lblEinigungsGebühr.TabIndex = 112
        lblEinigungsGebühr.Text = "0,00"
        lblEinigungsGebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' chkEinigungsGebühr
        ' 
        chkEinigungsGebühr.AutoSize = True
        chkEinigungsGebühr.Location = New Point(23, 136)
        chkEinigungsGebühr.Name = "chkEinigungsGebühr"
        chkEinigungsGebühr.Size = New Size(105, 17)
        chkEinigungsGebühr.TabIndex = 23
        chkEinigungsGebühr.Text = "Einigungsgebühr"
        chkEinigungsGebühr.TextAlign = ContentAlignment.TopRight
        chkEinigungsGebühr.TextImageRelation = TextImageRelation.ImageAboveText
        chkEinigungsGebühr.UseVisualStyleBackColor = True
        ' 
        ' Label18
        ' 
        Label18.AutoSize = True
        Label18.Location = New Point(279, 138)
        Label18.Margin = New Padding(2, 0, 2, 0)
        Label18.Name = "Label18"
        Label18.Size = New Size(22, 13)
        Label18.TabIndex = 110
        Label18.Text = "auf"
        ' 
        ' GroupBox1
        ' 
        GroupBox1.Location = New Point(23, 322)
        GroupBox1.Name = "GroupBox1"
        GroupBox1.Size = New Size(500, 3)
        GroupBox1.TabIndex = 109
        GroupBox1.TabStop = False
        ' 
        ' lblSummeNetto
        ' 
        lblSummeNetto.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblSummeNetto.Location = New Point(427, 273)
        lblSummeNetto.Margin = New Padding(2, 0, 2, 0)
        lblSummeNetto.Name = "lblSummeNetto"
        lblSummeNetto.Size = New Size(85, 20)
        lblSummeNetto.TabIndex = 108
        lblSummeNetto.Text = "0,00"
        lblSummeNetto.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label14
        ' 
        Label14.AutoSize = True
        Label14.Location = New Point(215, 277)
        Label14.Margin = New Padding(2, 0, 2, 0)
        Label14.Name = "Label14"
        Label14.Size = New Size(71, 13)
        Label14.TabIndex = 43
        Label14.Text = "Summe Netto"
        ' 
        ' lblUmsatzSteuer
        ' 
        lblUmsatzSteuer.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblUmsatzSteuer.Location = New Point(427, 297)
        lblUmsatzSteuer.Margin = New Padding(2, 0, 2, 0)
        lblUmsatzSteuer.Name = "lblUmsatzSteuer"
        lblUmsatzSteuer.Size = New Size(85, 20)
        lblUmsatzSteuer.TabIndex = 106
        lblUmsatzSteuer.Text = "0,00"
        lblUmsatzSteuer.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' spinMwSt
        ' 
        spinMwSt.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        spinMwSt.Location = New Point(345, 297)
        spinMwSt.Name = "spinMwSt"
        spinMwSt.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinMwSt.Properties.DisplayFormat.FormatString = "0""%"""
        spinMwSt.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinMwSt.Properties.EditFormat.FormatString = "0""%"""
        spinMwSt.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinMwSt.Size = New Size(51, 20)
        spinMwSt.TabIndex = 45
        ' 
        ' chkMwSt
        ' 
        chkMwSt.AutoSize = True
        chkMwSt.Checked = True
        chkMwSt.CheckState = CheckState.Checked
        chkMwSt.Location = New Point(218, 299)
        chkMwSt.Name = "chkMwSt"
        chkMwSt.Size = New Size(90, 17)
        chkMwSt.TabIndex = 44
        chkMwSt.Text = "Umsatzsteuer"
        chkMwSt.UseVisualStyleBackColor = True
        ' 
        ' txtStrwAuslagenpauschale
        ' 
        txtStrwAuslagenpauschale.Location = New Point(316, 236)
        txtStrwAuslagenpauschale.Name = "txtStrwAuslagenpauschale"
        txtStrwAuslagenpauschale.Properties.Appearance.Options.UseTextOptions = True
        txtStrwAuslagenpauschale.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwAuslagenpauschale.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwAuslagenpauschale.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAuslagenpauschale.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwAuslagenpauschale.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAuslagenpauschale.Size = New Size(80, 20)
        txtStrwAuslagenpauschale.TabIndex = 42
        txtStrwAuslagenpauschale.Visible = False
        ' 
        ' txtStrwAnrechnungVerfahrensgebühr
        ' 
        txtStrwAnrechnungVerfahrensgebühr.Location = New Point(316, 181)
        txtStrwAnrechnungVerfahrensgebühr.Name = "txtStrwAnrechnungVerfahrensgebühr"
        txtStrwAnrechnungVerfahrensgebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwAnrechnungVerfahrensgebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwAnrechnungVerfahrensgebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwAnrechnungVerfahrensgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAnrechnungVerfahrensgebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwAnrechnungVerfahrensgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAnrechnungVerfahrensgebühr.Size = New Size(80, 20)
        txtStrwAnrechnungVerfahrensgebühr.TabIndex = 39
        ' 
        ' txtStrwAnrechnungGeschäftsgebühr
        ' 
        txtStrwAnrechnungGeschäftsgebühr.Location = New Point(316, 158)
        txtStrwAnrechnungGeschäftsgebühr.Name = "txtStrwAnrechnungGeschäftsgebühr"
        txtStrwAnrechnungGeschäftsgebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwAnrechnungGeschäftsgebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwAnrechnungGeschäftsgebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwAnrechnungGeschäftsgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAnrechnungGeschäftsgebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwAnrechnungGeschäftsgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwAnrechnungGeschäftsgebühr.Size = New Size(80, 20)
        txtStrwAnrechnungGeschäftsgebühr.TabIndex = 38
        ' 
        ' txtStrwTerminsgebühr
        ' 
        txtStrwTerminsgebühr.Location = New Point(316, 111)
        txtStrwTerminsgebühr.Name = "txtStrwTerminsgebühr"
        txtStrwTerminsgebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwTerminsgebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwTerminsgebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwTerminsgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwTerminsgebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwTerminsgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwTerminsgebühr.Size = New Size(80, 20)
        txtStrwTerminsgebühr.TabIndex = 36
        ' 
        ' txtStrwErhöhungsGebühr
        ' 
        txtStrwErhöhungsGebühr.Location = New Point(316, 87)
        txtStrwErhöhungsGebühr.Name = "txtStrwErhöhungsGebühr"
        txtStrwErhöhungsGebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwErhöhungsGebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwErhöhungsGebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwErhöhungsGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwErhöhungsGebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwErhöhungsGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwErhöhungsGebühr.Size = New Size(80, 20)
        txtStrwErhöhungsGebühr.TabIndex = 35
        ' 
        ' txtStrwVerfahrensGebühr
        ' 
        txtStrwVerfahrensGebühr.Location = New Point(316, 63)
        txtStrwVerfahrensGebühr.Name = "txtStrwVerfahrensGebühr"
        txtStrwVerfahrensGebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwVerfahrensGebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwVerfahrensGebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwVerfahrensGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwVerfahrensGebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwVerfahrensGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwVerfahrensGebühr.Size = New Size(80, 20)
        txtStrwVerfahrensGebühr.TabIndex = 34
        ' 
        ' txtStrwGeschäftsgebühr
        ' 
        txtStrwGeschäftsgebühr.Location = New Point(316, 40)
        txtStrwGeschäftsgebühr.Name = "txtStrwGeschäftsgebühr"
        txtStrwGeschäftsgebühr.Properties.Appearance.Options.UseTextOptions = True
        txtStrwGeschäftsgebühr.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        txtStrwGeschäftsgebühr.Properties.DisplayFormat.FormatString = "#,##0.00"
        txtStrwGeschäftsgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwGeschäftsgebühr.Properties.EditFormat.FormatString = "#,##0.00"
        txtStrwGeschäftsgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Custom
        txtStrwGeschäftsgebühr.Size = New Size(80, 20)
        txtStrwGeschäftsgebühr.TabIndex = 33
        ' 
        ' SpinAuslagenpauschale
        ' 
        SpinAuslagenpauschale.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        SpinAuslagenpauschale.Location = New Point(218, 236)
        SpinAuslagenpauschale.Name = "SpinAuslagenpauschale"
        SpinAuslagenpauschale.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        SpinAuslagenpauschale.Properties.DisplayFormat.FormatString = "0.00"
        SpinAuslagenpauschale.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinAuslagenpauschale.Properties.EditFormat.FormatString = "0.00"
        SpinAuslagenpauschale.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinAuslagenpauschale.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        SpinAuslagenpauschale.Properties.Mask.EditMask = "0.00"
        SpinAuslagenpauschale.Size = New Size(51, 20)
        SpinAuslagenpauschale.TabIndex = 41
        SpinAuslagenpauschale.Visible = False
        ' 
        ' GroupBox4
        ' 
        GroupBox4.Location = New Point(218, 267)
        GroupBox4.Name = "GroupBox4"
        GroupBox4.Size = New Size(305, 3)
        GroupBox4.TabIndex = 87
        GroupBox4.TabStop = False
        ' 
        ' SpinAnrechnungVerfahrensgebühr
        ' 
        SpinAnrechnungVerfahrensgebühr.EditValue = New Decimal(New Integer() {5, 0, 0, 65536})
        SpinAnrechnungVerfahrensgebühr.Location = New Point(218, 181)
        SpinAnrechnungVerfahrensgebühr.Name = "SpinAnrechnungVerfahrensgebühr"
        SpinAnrechnungVerfahrensgebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        SpinAnrechnungVerfahrensgebühr.Properties.DisplayFormat.FormatString = "0.00"
        SpinAnrechnungVerfahrensgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinAnrechnungVerfahrensgebühr.Properties.EditFormat.FormatString = "0.00"
        SpinAnrechnungVerfahrensgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinAnrechnungVerfahrensgebühr.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        SpinAnrechnungVerfahrensgebühr.Properties.Mask.EditMask = "0.00"
        SpinAnrechnungVerfahrensgebühr.Size = New Size(51, 20)
        SpinAnrechnungVerfahrensgebühr.TabIndex = 32
        ' 
        ' spinAnrechnungGeschäftsgebühr
        ' 
        spinAnrechnungGeschäftsgebühr.EditValue = New Decimal(New Integer() {75, 0, 0, 131072})
        spinAnrechnungGeschäftsgebühr.Location = New Point(218, 158)
        spinAnrechnungGeschäftsgebühr.Name = "spinAnrechnungGeschäftsgebühr"
        spinAnrechnungGeschäftsgebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinAnrechnungGeschäftsgebühr.Properties.DisplayFormat.FormatString = "0.00"
        spinAnrechnungGeschäftsgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinAnrechnungGeschäftsgebühr.Properties.EditFormat.FormatString = "0.00"
        spinAnrechnungGeschäftsgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinAnrechnungGeschäftsgebühr.Properties.Increment = New Decimal(New Integer() {5, 0, 0, 131072})
        spinAnrechnungGeschäftsgebühr.Properties.Mask.EditMask = "0.00"
        spinAnrechnungGeschäftsgebühr.Size = New Size(51, 20)
        spinAnrechnungGeschäftsgebühr.TabIndex = 31
        ' 
        ' spinTerminsGebühr
        ' 
        spinTerminsGebühr.EditValue = New Decimal(New Integer() {10, 0, 0, 65536})
        spinTerminsGebühr.Location = New Point(218, 111)
        spinTerminsGebühr.Name = "spinTerminsGebühr"
        spinTerminsGebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinTerminsGebühr.Properties.DisplayFormat.FormatString = "0.0"
        spinTerminsGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinTerminsGebühr.Properties.EditFormat.FormatString = "0.0"
        spinTerminsGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinTerminsGebühr.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        spinTerminsGebühr.Properties.Mask.EditMask = "0.0"
        spinTerminsGebühr.Size = New Size(51, 20)
        spinTerminsGebühr.TabIndex = 29
        ' 
        ' spinErhöhungsGebühr
        ' 
        spinErhöhungsGebühr.EditValue = New Decimal(New Integer() {3, 0, 0, 65536})
        spinErhöhungsGebühr.Location = New Point(218, 87)
        spinErhöhungsGebühr.Name = "spinErhöhungsGebühr"
        spinErhöhungsGebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinErhöhungsGebühr.Properties.DisplayFormat.FormatString = "0.0"
        spinErhöhungsGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinErhöhungsGebühr.Properties.EditFormat.FormatString = "0.0"
        spinErhöhungsGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinErhöhungsGebühr.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        spinErhöhungsGebühr.Properties.Mask.EditMask = "0.0"
        spinErhöhungsGebühr.Properties.MaxValue = New Decimal(New Integer() {20, 0, 0, 65536})
        spinErhöhungsGebühr.Properties.MinValue = New Decimal(New Integer() {3, 0, 0, 65536})
        spinErhöhungsGebühr.Size = New Size(51, 20)
        spinErhöhungsGebühr.TabIndex = 28
        ' 
        ' spinVerfahrensGebühr
        ' 
        spinVerfahrensGebühr.EditValue = New Decimal(New Integer() {10, 0, 0, 65536})
        spinVerfahrensGebühr.Location = New Point(218, 63)
        spinVerfahrensGebühr.Name = "spinVerfahrensGebühr"
        spinVerfahrensGebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        spinVerfahrensGebühr.Properties.DisplayFormat.FormatString = "0.0"
        spinVerfahrensGebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinVerfahrensGebühr.Properties.EditFormat.FormatString = "0.0"
        spinVerfahrensGebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        spinVerfahrensGebühr.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        spinVerfahrensGebühr.Properties.Mask.EditMask = "0.0"
        spinVerfahrensGebühr.Size = New Size(51, 20)
        spinVerfahrensGebühr.TabIndex = 27
        ' 
        ' SpinGeschäftsgebühr
        ' 
        SpinGeschäftsgebühr.EditValue = New Decimal(New Integer() {13, 0, 0, 65536})
        SpinGeschäftsgebühr.Location = New Point(218, 39)
        SpinGeschäftsgebühr.Name = "SpinGeschäftsgebühr"
        SpinGeschäftsgebühr.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        SpinGeschäftsgebühr.Properties.DisplayFormat.FormatString = "0.0"
        SpinGeschäftsgebühr.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinGeschäftsgebühr.Properties.EditFormat.FormatString = "0.0"
        SpinGeschäftsgebühr.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        SpinGeschäftsgebühr.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        SpinGeschäftsgebühr.Properties.Mask.EditMask = "0.0"
        SpinGeschäftsgebühr.Size = New Size(51, 20)
        SpinGeschäftsgebühr.TabIndex = 26
        ' 
        ' lblAuslagenPauschale
        ' 
        lblAuslagenPauschale.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblAuslagenPauschale.Location = New Point(427, 236)
        lblAuslagenPauschale.Margin = New Padding(2, 0, 2, 0)
        lblAuslagenPauschale.Name = "lblAuslagenPauschale"
        lblAuslagenPauschale.Size = New Size(85, 20)
        lblAuslagenPauschale.TabIndex = 89
        lblAuslagenPauschale.Text = "0,00"
        lblAuslagenPauschale.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' chkAuslagenpauschale
        ' 
        chkAuslagenpauschale.AutoSize = True
        chkAuslagenpauschale.Location = New Point(23, 238)
        chkAuslagenpauschale.Name = "chkAuslagenpauschale"
        chkAuslagenpauschale.Size = New Size(119, 17)
        chkAuslagenpauschale.TabIndex = 40
        chkAuslagenpauschale.Text = "Auslagenpauschale"
        chkAuslagenpauschale.UseVisualStyleBackColor = True
        ' 
        ' lblZwischenSumme
        ' 
        lblZwischenSumme.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblZwischenSumme.Location = New Point(427, 210)
        lblZwischenSumme.Margin = New Padding(2, 0, 2, 0)
        lblZwischenSumme.Name = "lblZwischenSumme"
        lblZwischenSumme.Size = New Size(85, 20)
        lblZwischenSumme.TabIndex = 86
        lblZwischenSumme.Text = "0,00"
        lblZwischenSumme.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' Label27
        ' 
        Label27.AutoSize = True
        Label27.Location = New Point(221, 214)
        Label27.Margin = New Padding(2, 0, 2, 0)
        Label27.Name = "Label27"
        Label27.Size = New Size(87, 13)
        Label27.TabIndex = 85
        Label27.Text = "Gebührensumme"
        ' 
        ' GroupBox3
        ' 
        GroupBox3.Location = New Point(20, 206)
        GroupBox3.Name = "GroupBox3"
        GroupBox3.Size = New Size(500, 3)
        GroupBox3.TabIndex = 84
        GroupBox3.TabStop = False
        ' 
        ' lblAnrechnungVerfahrensgebühr
        ' 
        lblAnrechnungVerfahrensgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblAnrechnungVerfahrensgebühr.Location = New Point(427, 183)
        lblAnrechnungVerfahrensgebühr.Margin = New Padding(2, 0, 2, 0)
        lblAnrechnungVerfahrensgebühr.Name = "lblAnrechnungVerfahrensgebühr"
        lblAnrechnungVerfahrensgebühr.Size = New Size(85, 20)
        lblAnrechnungVerfahrensgebühr.TabIndex = 83
        lblAnrechnungVerfahrensgebühr.Text = "0,00"
        lblAnrechnungVerfahrensgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblAnrechnungGeschäftsgebühr
        ' 
        lblAnrechnungGeschäftsgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblAnrechnungGeschäftsgebühr.Location = New Point(427, 158)
        lblAnrechnungGeschäftsgebühr.Margin = New Padding(2, 0, 2, 0)
        lblAnrechnungGeschäftsgebühr.Name = "lblAnrechnungGeschäftsgebühr"
        lblAnrechnungGeschäftsgebühr.Size = New Size(85, 20)
        lblAnrechnungGeschäftsgebühr.TabIndex = 82
        lblAnrechnungGeschäftsgebühr.Text = "0,00"
        lblAnrechnungGeschäftsgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' chkAnrechnungGeschäftsgebühr
        ' 
        chkAnrechnungGeschäftsgebühr.AutoSize = True
        chkAnrechnungGeschäftsgebühr.Location = New Point(32, 160)
        chkAnrechnungGeschäftsgebühr.Name = "chkAnrechnungGeschäftsgebühr"
        chkAnrechnungGeschäftsgebühr.Size = New Size(182, 17)
        chkAnrechnungGeschäftsgebühr.TabIndex = 24
        chkAnrechnungGeschäftsgebühr.Text = "./. Anrechnung Geschäftsgebühr"
        chkAnrechnungGeschäftsgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label23
        ' 
        Label23.AutoSize = True
        Label23.Location = New Point(280, 162)
        Label23.Margin = New Padding(2, 0, 2, 0)
        Label23.Name = "Label23"
        Label23.Size = New Size(22, 13)
        Label23.TabIndex = 79
        Label23.Text = "auf"
        ' 
        ' chkAnrechnungVerfahrensgebühr
        ' 
        chkAnrechnungVerfahrensgebühr.AutoSize = True
        chkAnrechnungVerfahrensgebühr.Location = New Point(32, 183)
        chkAnrechnungVerfahrensgebühr.Name = "chkAnrechnungVerfahrensgebühr"
        chkAnrechnungVerfahrensgebühr.Size = New Size(185, 17)
        chkAnrechnungVerfahrensgebühr.TabIndex = 25
        chkAnrechnungVerfahrensgebühr.Text = "./. Anrechnung Verfahrensgebühr"
        chkAnrechnungVerfahrensgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label24
        ' 
        Label24.AutoSize = True
        Label24.Location = New Point(280, 185)
        Label24.Margin = New Padding(2, 0, 2, 0)
        Label24.Name = "Label24"
        Label24.Size = New Size(22, 13)
        Label24.TabIndex = 75
        Label24.Text = "auf"
        ' 
        ' lblTerminsgebühr
        ' 
        lblTerminsgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblTerminsgebühr.Location = New Point(427, 111)
        lblTerminsgebühr.Margin = New Padding(2, 0, 2, 0)
        lblTerminsgebühr.Name = "lblTerminsgebühr"
        lblTerminsgebühr.Size = New Size(85, 20)
        lblTerminsgebühr.TabIndex = 73
        lblTerminsgebühr.Text = "0,00"
        lblTerminsgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblErhöhungsgebühr
        ' 
        lblErhöhungsgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblErhöhungsgebühr.Location = New Point(427, 87)
        lblErhöhungsgebühr.Margin = New Padding(2, 0, 2, 0)
        lblErhöhungsgebühr.Name = "lblErhöhungsgebühr"
        lblErhöhungsgebühr.Size = New Size(85, 20)
        lblErhöhungsgebühr.TabIndex = 72
        lblErhöhungsgebühr.Text = "0,00"
        lblErhöhungsgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblVerfahrensgebühr
        ' 
        lblVerfahrensgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblVerfahrensgebühr.Location = New Point(427, 63)
        lblVerfahrensgebühr.Margin = New Padding(2, 0, 2, 0)
        lblVerfahrensgebühr.Name = "lblVerfahrensgebühr"
        lblVerfahrensgebühr.Size = New Size(85, 20)
        lblVerfahrensgebühr.TabIndex = 71
        lblVerfahrensgebühr.Text = "0,00"
        lblVerfahrensgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' lblGeschäftsgebühr
        ' 
        lblGeschäftsgebühr.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblGeschäftsgebühr.Location = New Point(427, 39)
        lblGeschäftsgebühr.Margin = New Padding(2, 0, 2, 0)
        lblGeschäftsgebühr.Name = "lblGeschäftsgebühr"
        lblGeschäftsgebühr.Size = New Size(85, 20)
        lblGeschäftsgebühr.TabIndex = 70
        lblGeschäftsgebühr.Text = "0,00"
        lblGeschäftsgebühr.TextAlign = ContentAlignment.MiddleRight
        ' 
        ' chkTerminsgebühr
        ' 
        chkTerminsgebühr.AutoSize = True
        chkTerminsgebühr.Location = New Point(23, 113)
        chkTerminsgebühr.Name = "chkTerminsgebühr"
        chkTerminsgebühr.Size = New Size(96, 17)
        chkTerminsgebühr.TabIndex = 22
        chkTerminsgebühr.Text = "Terminsgebühr"
        chkTerminsgebühr.TextAlign = ContentAlignment.TopRight
        chkTerminsgebühr.TextImageRelation = TextImageRelation.ImageAboveText
        chkTerminsgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label17
        ' 
        Label17.AutoSize = True
        Label17.Location = New Point(279, 115)
        Label17.Margin = New Padding(2, 0, 2, 0)
        Label17.Name = "Label17"
        Label17.Size = New Size(22, 13)
        Label17.TabIndex = 67
        Label17.Text = "auf"
        ' 
        ' chkGeschäftsgebühr
        ' 
        chkGeschäftsgebühr.AutoSize = True
        chkGeschäftsgebühr.Location = New Point(23, 41)
        chkGeschäftsgebühr.Name = "chkGeschäftsgebühr"
        chkGeschäftsgebühr.Size = New Size(107, 17)
        chkGeschäftsgebühr.TabIndex = 19
        chkGeschäftsgebühr.Text = "Geschäftsgebühr"
        chkGeschäftsgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label16
        ' 
        Label16.AutoSize = True
        Label16.Location = New Point(279, 43)
        Label16.Margin = New Padding(2, 0, 2, 0)
        Label16.Name = "Label16"
        Label16.Size = New Size(22, 13)
        Label16.TabIndex = 63
        Label16.Text = "auf"
        ' 
        ' chkErhöhungsgebühr
        ' 
        chkErhöhungsgebühr.AutoSize = True
        chkErhöhungsgebühr.Location = New Point(23, 89)
        chkErhöhungsgebühr.Name = "chkErhöhungsgebühr"
        chkErhöhungsgebühr.Size = New Size(110, 17)
        chkErhöhungsgebühr.TabIndex = 21
        chkErhöhungsgebühr.Text = "Erhöhungsgebühr"
        chkErhöhungsgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label15
        ' 
        Label15.AutoSize = True
        Label15.Location = New Point(278, 91)
        Label15.Margin = New Padding(2, 0, 2, 0)
        Label15.Name = "Label15"
        Label15.Size = New Size(22, 13)
        Label15.TabIndex = 59
        Label15.Text = "auf"
        ' 
        ' chkVerfahrensgebühr
        ' 
        chkVerfahrensgebühr.AutoSize = True
        chkVerfahrensgebühr.Location = New Point(23, 65)
        chkVerfahrensgebühr.Name = "chkVerfahrensgebühr"
        chkVerfahrensgebühr.Size = New Size(110, 17)
        chkVerfahrensgebühr.TabIndex = 20
        chkVerfahrensgebühr.Text = "Verfahrensgebühr"
        chkVerfahrensgebühr.UseVisualStyleBackColor = True
        ' 
        ' Label13
        ' 
        Label13.AutoSize = True
        Label13.Location = New Point(279, 67)
        Label13.Margin = New Padding(2, 0, 2, 0)
        Label13.Name = "Label13"
        Label13.Size = New Size(22, 13)
        Label13.TabIndex = 51
        Label13.Text = "auf"
        ' 
        ' txtBuchungstextAnwaltsgebuehr
        ' 
        txtBuchungstextAnwaltsgebuehr.Location = New Point(103, 355)
        txtBuchungstextAnwaltsgebuehr.Margin = New Padding(2)
        txtBuchungstextAnwaltsgebuehr.Name = "txtBuchungstextAnwaltsgebuehr"
        txtBuchungstextAnwaltsgebuehr.Size = New Size(411, 20)
        txtBuchungstextAnwaltsgebuehr.TabIndex = 50
        ' 
        ' lblBuchungsText
        ' 
        lblBuchungsText.AutoSize = True
        lblBuchungsText.Location = New Point(28, 358)
        lblBuchungsText.Margin = New Padding(2, 0, 2, 0)
        lblBuchungsText.Name = "lblBuchungsText"
        lblBuchungsText.Size = New Size(72, 13)
        lblBuchungsText.TabIndex = 49
        lblBuchungsText.Text = "Buchungstext"
        ' 
        ' cboRVG
        ' 
        cboRVG.DropDownStyle = ComboBoxStyle.DropDownList
        cboRVG.FlatStyle = FlatStyle.Flat
        cboRVG.FormattingEnabled = True
        cboRVG.Items.AddRange(New Object() {"RVG Tabelle 2004", "RVG Tabelle 2013", "RVG Tabelle 2021"})
        cboRVG.Location = New Point(103, 7)
        cboRVG.Margin = New Padding(2)
        cboRVG.Name = "cboRVG"
        cboRVG.Size = New Size(129, 21)
        cboRVG.TabIndex = 18
        ' 
        ' PanelGerichtsKosten
        ' 
        PanelGerichtsKosten.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        PanelGerichtsKosten.BackColor = Color.FromArgb(CByte(241), CByte(254), CByte(214))
        PanelGerichtsKosten.Controls.Add(numGerichtsGebuehrFaktor)
        PanelGerichtsKosten.Controls.Add(txtBuchungstextGerichtskosten)
        PanelGerichtsKosten.Controls.Add(lblBuchungsTextGerichtskosten)
        PanelGerichtsKosten.Controls.Add(Label8)
        PanelGerichtsKosten.Controls.Add(cboGKG)
        PanelGerichtsKosten.Controls.Add(chkGerichtskosten)
        PanelGerichtsKosten.Controls.Add(Label4)
        PanelGerichtsKosten.Controls.Add(txtGerichtsGebuehr)
        PanelGerichtsKosten.Location = New Point(10, 574)
        PanelGerichtsKosten.Margin = New Padding(2)
        PanelGerichtsKosten.Name = "PanelGerichtsKosten"
        PanelGerichtsKosten.Size = New Size(550, 92)
        PanelGerichtsKosten.TabIndex = 5
        ' 
        ' numGerichtsGebuehrFaktor
        ' 
        numGerichtsGebuehrFaktor.EditValue = New Decimal(New Integer() {30, 0, 0, 65536})
        numGerichtsGebuehrFaktor.Location = New Point(103, 32)
        numGerichtsGebuehrFaktor.Name = "numGerichtsGebuehrFaktor"
        numGerichtsGebuehrFaktor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        numGerichtsGebuehrFaktor.Properties.DisplayFormat.FormatString = "0.0"
        numGerichtsGebuehrFaktor.Properties.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        numGerichtsGebuehrFaktor.Properties.EditFormat.FormatString = "0.0"
        numGerichtsGebuehrFaktor.Properties.EditFormat.FormatType = DevExpress.Utils.FormatType.Numeric
        numGerichtsGebuehrFaktor.Properties.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        numGerichtsGebuehrFaktor.Properties.Mask.EditMask = "0.0"
        numGerichtsGebuehrFaktor.Size = New Size(51, 20)
        numGerichtsGebuehrFaktor.TabIndex = 59
        ' 
        ' txtBuchungstextGerichtskosten
        ' 
        txtBuchungstextGerichtskosten.Location = New Point(102, 60)
        txtBuchungstextGerichtskosten.Margin = New Padding(2)
        txtBuchungstextGerichtskosten.Name = "txtBuchungstextGerichtskosten"
        txtBuchungstextGerichtskosten.Size = New Size(411, 20)
        txtBuchungstextGerichtskosten.TabIndex = 58
        ' 
        ' lblBuchungsTextGerichtskosten
        ' 
        lblBuchungsTextGerichtskosten.AutoSize = True
        lblBuchungsTextGerichtskosten.Location = New Point(27, 62)
        lblBuchungsTextGerichtskosten.Margin = New Padding(2, 0, 2, 0)
        lblBuchungsTextGerichtskosten.Name = "lblBuchungsTextGerichtskosten"
        lblBuchungsTextGerichtskosten.Size = New Size(72, 13)
        lblBuchungsTextGerichtskosten.TabIndex = 57
        lblBuchungsTextGerichtskosten.Text = "Buchungstext"
        ' 
        ' Label8
        ' 
        Label8.AutoSize = True
        Label8.Location = New Point(156, 35)
        Label8.Margin = New Padding(2, 0, 2, 0)
        Label8.Name = "Label8"
        Label8.Size = New Size(75, 13)
        Label8.TabIndex = 44
        Label8.Text = "-fache Gebühr"
        ' 
        ' cboGKG
        ' 
        cboGKG.DropDownStyle = ComboBoxStyle.DropDownList
        cboGKG.FlatStyle = FlatStyle.Flat
        cboGKG.FormattingEnabled = True
        cboGKG.Items.AddRange(New Object() {"GKG Tabelle 2004", "GKG Tabelle 2014", "GKG Tabelle 2021"})
        cboGKG.Location = New Point(103, 8)
        cboGKG.Margin = New Padding(2)
        cboGKG.Name = "cboGKG"
        cboGKG.Size = New Size(129, 21)
        cboGKG.TabIndex = 54
        ' 
        ' PanelBuchungsDatum
        ' 
        PanelBuchungsDatum.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        PanelBuchungsDatum.BackColor = Color.FromArgb(CByte(241), CByte(254), CByte(214))
        PanelBuchungsDatum.Controls.Add(Label7)
        PanelBuchungsDatum.Controls.Add(dtpBuchungsDatum)
        PanelBuchungsDatum.Location = New Point(9, 58)
        PanelBuchungsDatum.Margin = New Padding(2)
        PanelBuchungsDatum.Name = "PanelBuchungsDatum"
        PanelBuchungsDatum.Size = New Size(551, 34)
        PanelBuchungsDatum.TabIndex = 2
        ' 
        ' btnCopySheet
        ' 
        btnCopySheet.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left
        btnCopySheet.ImageOptions.Image = My.Resources.Resources.tableofcontent_32x32
        btnCopySheet.Location = New Point(10, 672)
        btnCopySheet.Name = "btnCopySheet"
        btnCopySheet.Size = New Size(202, 31)
        btnCopySheet.TabIndex = 61
        btnCopySheet.Text = "-> Tabelle in Zwischenablage"
        ' 
        ' frmGebuehrenErfassen
        ' 
        AcceptButton = btnOK
        AutoScaleDimensions = New SizeF(96F, 96F)
        AutoScaleMode = AutoScaleMode.Dpi
        BackColor = Color.FromArgb(CByte(213), CByte(253), CByte(213))
        CancelButton = btnCancel
        ClientSize = New Size(569, 709)
        Controls.Add(btnCopySheet)
        Controls.Add(PanelBuchungsDatum)
        Controls.Add(PanelGerichtsKosten)
        Controls.Add(PanelAnwaltsKosten)
        Controls.Add(PanelStreitWertInstanzen)
        Controls.Add(lblSubText)
        Controls.Add(Label1)
        Controls.Add(btnOK)
        Controls.Add(btnCancel)
        FormBorderStyle = FormBorderStyle.FixedDialog
        Margin = New Padding(2)
        MaximumSize = New Size(585, 1024)
        MinimumSize = New Size(585, 748)
        Name = "frmGebuehrenErfassen"
        Text = "Anwaltsgebühren und Gerichtskosten"
        PanelStreitWertInstanzen.ResumeLayout(False)
        PanelStreitWertInstanzen.PerformLayout()
        CType(txtStreitwert.Properties, ComponentModel.ISupportInitialize).EndInit()
        PanelAnwaltsKosten.ResumeLayout(False)
        PanelAnwaltsKosten.PerformLayout()
        CType(txtStrwEinigungsGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinEinigungsGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinMwSt.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwAuslagenpauschale.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwAnrechnungVerfahrensgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwAnrechnungGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwTerminsgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwErhöhungsGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwVerfahrensGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(txtStrwGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(SpinAuslagenpauschale.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(SpinAnrechnungVerfahrensgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinAnrechnungGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinTerminsGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinErhöhungsGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(spinVerfahrensGebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        CType(SpinGeschäftsgebühr.Properties, ComponentModel.ISupportInitialize).EndInit()
        PanelGerichtsKosten.ResumeLayout(False)
        PanelGerichtsKosten.PerformLayout()
        CType(numGerichtsGebuehrFaktor.Properties, ComponentModel.ISupportInitialize).EndInit()
        PanelBuchungsDatum.ResumeLayout(False)
        PanelBuchungsDatum.PerformLayout()
        ResumeLayout(False)
        PerformLayout()
    End Sub

End Class
