Imports DevExpress.Utils
Imports DevExpress.Utils.ToolTipController
Imports DevExpress.XtraBars.Navigation
Imports DevExpress.XtraEditors

Partial Class dxZahlungsImport
    Inherits DevExpress.XtraEditors.XtraForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxZahlungsImport))
        Me.SpreadsheetControl1 = New DevExpress.XtraSpreadsheet.SpreadsheetControl()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnChooseFile = New DevExpress.XtraEditors.SimpleButton()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.txtFilename = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.numMindestdifferenz = New System.Windows.Forms.NumericUpDown()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.numSchwellwert = New System.Windows.Forms.NumericUpDown()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.chkMindestbetrag = New System.Windows.Forms.CheckBox()
        Me.chkMaximalbetrag = New System.Windows.Forms.CheckBox()
        Me.cboAccountGroup = New System.Windows.Forms.ComboBox()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.numAktenzeichenScore = New System.Windows.Forms.NumericUpDown()
        Me.numRestForderungScore = New System.Windows.Forms.NumericUpDown()
        Me.numVertragsnummerScore = New System.Windows.Forms.NumericUpDown()
        Me.numAktenzeichenScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numRestForderungScoreInvers = New System.Windows.Forms.NumericUpDown()
        Me.numVertragsnummerScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.btnLoadIniFile = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.txtRemoveWords = New System.Windows.Forms.TextBox()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtBlacklist = New System.Windows.Forms.TextBox()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.numMaximalbetrag = New System.Windows.Forms.NumericUpDown()
        Me.txtWhitelist = New System.Windows.Forms.TextBox()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.numMindestbetrag = New System.Windows.Forms.NumericUpDown()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.ToolStripStatusLabel1 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tslblKonfigFilename = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabel2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.tsLblKonfigDefault = New System.Windows.Forms.ToolStripStatusLabel()
        Me.TabPane1 = New DevExpress.XtraBars.Navigation.TabPane()
        Me.tnpConfig = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.tnpScoringUndVerrechnung = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.numNameAuftraggeberScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numNameAuftraggeberScore = New System.Windows.Forms.NumericUpDown()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.numNameVWZScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numVornameNameVWZScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numVornameNameAuftraggeberScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.numDebitorScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numKontoinhaberScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numIbanScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numObjektSucheScoreTolerant = New System.Windows.Forms.NumericUpDown()
        Me.numNameVWZScore = New System.Windows.Forms.NumericUpDown()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.numVornameNameVWZScore = New System.Windows.Forms.NumericUpDown()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.numVornameNameAuftraggeberScore = New System.Windows.Forms.NumericUpDown()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.numDebitorScore = New System.Windows.Forms.NumericUpDown()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.btnSetDefaultScoring = New DevExpress.XtraEditors.SimpleButton()
        Me.btnLoadDefaultScoring = New DevExpress.XtraEditors.SimpleButton()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.numAutoZahlungScore = New System.Windows.Forms.NumericUpDown()
        Me.numKontoinhaberScore = New System.Windows.Forms.NumericUpDown()
        Me.numIbanScore = New System.Windows.Forms.NumericUpDown()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.numObjektSucheScore = New System.Windows.Forms.NumericUpDown()
        Me.numAutoForderungScore = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.btnSave = New DevExpress.XtraEditors.SimpleButton()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.txtBuchungstext = New System.Windows.Forms.TextBox()
        Me.btnReReadColumns = New DevExpress.XtraEditors.SimpleButton()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboDatumSpalte = New System.Windows.Forms.ComboBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboBetragSpalte = New System.Windows.Forms.ComboBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.cboIBANSpalte = New System.Windows.Forms.ComboBox()
        Me.cboAuftraggeberSpalte = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.cboVerwendungszweckSpalte = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.numUeberschriften = New System.Windows.Forms.NumericUpDown()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.chkUseQuotes = New System.Windows.Forms.CheckBox()
        Me.chkDescending = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.cboEncoding = New System.Windows.Forms.ComboBox()
        Me.txtExportFolder = New System.Windows.Forms.TextBox()
        Me.btnChooseExportFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFileSpec = New System.Windows.Forms.TextBox()
        Me.btnClearFileSpec = New DevExpress.XtraEditors.SimpleButton()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        CType(Me.numMindestdifferenz, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numSchwellwert, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAktenzeichenScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRestForderungScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVertragsnummerScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAktenzeichenScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRestForderungScoreInvers, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVertragsnummerScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        CType(Me.numMaximalbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numMindestbetrag, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPane1.SuspendLayout()
        Me.tnpConfig.SuspendLayout()
        Me.tnpScoringUndVerrechnung.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.numNameAuftraggeberScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameAuftraggeberScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameVWZScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVornameNameVWZScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVornameNameAuftraggeberScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDebitorScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKontoinhaberScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIbanScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjektSucheScoreTolerant, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numNameVWZScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVornameNameVWZScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVornameNameAuftraggeberScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numDebitorScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAutoZahlungScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numKontoinhaberScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numIbanScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjektSucheScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAutoForderungScore, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel6.SuspendLayout()
        CType(Me.numUeberschriften, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'SpreadsheetControl1
        '
        Me.SpreadsheetControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.SpreadsheetControl1.Location = New System.Drawing.Point(0, 40)
        Me.SpreadsheetControl1.Name = "SpreadsheetControl1"
        Me.SpreadsheetControl1.Size = New System.Drawing.Size(1022, 315)
        Me.SpreadsheetControl1.TabIndex = 0
        Me.SpreadsheetControl1.Text = "SpreadsheetControl1"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(911, 708)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(104, 32)
        Me.btnCancel.TabIndex = 1
        Me.btnCancel.Text = "Schließen"
        '
        'btnOK
        '
        Me.btnOK.Anchor = System.Windows.Forms.AnchorStyles.Bottom
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ImageOptions.Image = CType(resources.GetObject("btnOK.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOK.Location = New System.Drawing.Point(343, 706)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(232, 32)
        Me.btnOK.TabIndex = 2
        Me.btnOK.Text = "Jetzt import vorbereiten"
        Me.btnOK.Visible = False
        '
        'btnChooseFile
        '
        Me.btnChooseFile.Location = New System.Drawing.Point(878, 13)
        Me.btnChooseFile.Name = "btnChooseFile"
        Me.btnChooseFile.Size = New System.Drawing.Size(35, 21)
        Me.btnChooseFile.TabIndex = 3
        Me.btnChooseFile.Text = "..."
        Me.btnChooseFile.ToolTip = "Öffnen Sie hier eine Datei, die Sie importieren wollen. Auf der Basis können Sie " &
    "dann die Konfiguration erstellen. Das Programm versucht dies möglichst automatis" &
    "ch zu tun."
        Me.btnChooseFile.ToolTipTitle = "Auswahl der Konto-Export-Datei von der Bank"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'txtFilename
        '
        Me.txtFilename.Location = New System.Drawing.Point(339, 13)
        Me.txtFilename.Name = "txtFilename"
        Me.txtFilename.ReadOnly = True
        Me.txtFilename.Size = New System.Drawing.Size(540, 21)
        Me.txtFilename.TabIndex = 4
        Me.ToolTipController1.SetTitle(Me.txtFilename, "Dateiname der Import-Datei")
        Me.ToolTipController1.SetToolTip(Me.txtFilename, "Öffnen Sie hier eine Datei, die Sie importieren wollen. Auf der Basis können Sie " &
        "dann die Konfiguration erstellen. Das Programm versucht dies möglichst automatis" &
        "ch zu tun.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(13, 13)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(300, 13)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Dateiname des Konto-Exports der Bank (möglichst camt52V8)"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.Enabled = False
        Me.Label26.Location = New System.Drawing.Point(926, 320)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(147, 13)
        Me.Label26.TabIndex = 114
        Me.Label26.Text = "Betrag automatische Zahlung"
        Me.ToolTipController1.SetTitle(Me.Label26, "Betrag automatische Zahlung")
        Me.ToolTipController1.SetToolTip(Me.Label26, "Wenn Sie automatische Zahlungen angelegt haben kann der Treffer anhand des passen" &
        "den Betrages einen Score erhalten")
        Me.Label26.Visible = False
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Enabled = False
        Me.Label19.Location = New System.Drawing.Point(214, 211)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(135, 13)
        Me.Label19.TabIndex = 112
        Me.Label19.Text = "Betrag = Restforderungen"
        Me.ToolTipController1.SetTitle(Me.Label19, "Betrag Restforderungen")
        Me.ToolTipController1.SetToolTip(Me.Label19, "Legen Sie hier fest, wie wichtig es ist, dass der Betrag mit einer Restforderung " &
        "übereinstimmt, dies können Rest Kosten, rest Hauptforderung, etc. oder die Gesam" &
        "te Restschuld sein.")
        '
        'numMindestdifferenz
        '
        Me.numMindestdifferenz.Location = New System.Drawing.Point(423, 459)
        Me.numMindestdifferenz.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numMindestdifferenz.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numMindestdifferenz.Name = "numMindestdifferenz"
        Me.numMindestdifferenz.Size = New System.Drawing.Size(138, 21)
        Me.numMindestdifferenz.TabIndex = 111
        Me.numMindestdifferenz.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numMindestdifferenz, "Mindestdifferenz - Ausschluss ""zu ähnlicher"" Treffer")
        Me.ToolTipController1.SetToolTip(Me.numMindestdifferenz, resources.GetString("numMindestdifferenz.ToolTip"))
        Me.numMindestdifferenz.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Enabled = False
        Me.Label15.Location = New System.Drawing.Point(127, 463)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(207, 13)
        Me.Label15.TabIndex = 110
        Me.Label15.Text = "Mindestdifferenz zum zweitbesten Treffer"
        Me.ToolTipController1.SetTitle(Me.Label15, "Mindestdifferenz - Ausschluss ""zu ähnlicher"" Treffer")
        Me.ToolTipController1.SetToolTip(Me.Label15, resources.GetString("Label15.ToolTip"))
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Enabled = False
        Me.Label11.Location = New System.Drawing.Point(926, 295)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(159, 13)
        Me.Label11.TabIndex = 102
        Me.Label11.Text = "Betrag automatische Forderung"
        Me.ToolTipController1.SetTitle(Me.Label11, "Betrag regelmäßige Forderung (Miete, Nebenkosten, Nachzahlungen)")
        Me.ToolTipController1.SetToolTip(Me.Label11, "Legen Sie hier fest, wie wichtig es ist, dass der Betrag übereinstimmt. Dabei")
        Me.Label11.Visible = False
        '
        'numSchwellwert
        '
        Me.numSchwellwert.Location = New System.Drawing.Point(423, 434)
        Me.numSchwellwert.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numSchwellwert.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numSchwellwert.Name = "numSchwellwert"
        Me.numSchwellwert.Size = New System.Drawing.Size(138, 21)
        Me.numSchwellwert.TabIndex = 99
        Me.numSchwellwert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numSchwellwert, "Schwellwert")
        Me.ToolTipController1.SetToolTip(Me.numSchwellwert, "Treffer mit niedrigerem Score werden als Ergebnis ausgeschlossen...")
        Me.numSchwellwert.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Enabled = False
        Me.Label10.Location = New System.Drawing.Point(127, 438)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(233, 13)
        Me.Label10.TabIndex = 98
        Me.Label10.Text = "Schwellwert, der mindestens erreicht sein muss"
        Me.ToolTipController1.SetTitle(Me.Label10, "Schwellwert")
        Me.ToolTipController1.SetToolTip(Me.Label10, "Treffer mit niedrigerem Score werden als Ergebnis ausgeschlossen...")
        '
        'Label22
        '
        Me.Label22.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.Enabled = False
        Me.Label22.Location = New System.Drawing.Point(101, 10)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(908, 43)
        Me.Label22.TabIndex = 93
        Me.Label22.Text = resources.GetString("Label22.Text")
        Me.ToolTipController1.SetTitle(Me.Label22, "Scoring")
        Me.ToolTipController1.SetToolTip(Me.Label22, "Eine Suche mit Score ""0"" wird nicht ausgeführt...")
        '
        'chkMindestbetrag
        '
        Me.chkMindestbetrag.AutoSize = True
        Me.chkMindestbetrag.Checked = True
        Me.chkMindestbetrag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkMindestbetrag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMindestbetrag.Location = New System.Drawing.Point(199, 13)
        Me.chkMindestbetrag.Name = "chkMindestbetrag"
        Me.chkMindestbetrag.Size = New System.Drawing.Size(109, 17)
        Me.chkMindestbetrag.TabIndex = 99
        Me.chkMindestbetrag.Text = "Mindestbetrag"
        Me.ToolTipController1.SetTitle(Me.chkMindestbetrag, "Mindestbetrag")
        Me.ToolTipController1.SetToolTip(Me.chkMindestbetrag, "Buchungen mit Beträgen kleiner als der angegebene werden herausgefiltert")
        Me.chkMindestbetrag.UseVisualStyleBackColor = True
        '
        'chkMaximalbetrag
        '
        Me.chkMaximalbetrag.AutoSize = True
        Me.chkMaximalbetrag.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkMaximalbetrag.Location = New System.Drawing.Point(199, 37)
        Me.chkMaximalbetrag.Name = "chkMaximalbetrag"
        Me.chkMaximalbetrag.Size = New System.Drawing.Size(112, 17)
        Me.chkMaximalbetrag.TabIndex = 100
        Me.chkMaximalbetrag.Text = "Maximalbetrag"
        Me.ToolTipController1.SetTitle(Me.chkMaximalbetrag, "Maximalbetrag")
        Me.ToolTipController1.SetToolTip(Me.chkMaximalbetrag, "Buchungen mit Beträgen größer als der angegebene werden herausgefiltert")
        Me.chkMaximalbetrag.UseVisualStyleBackColor = True
        '
        'cboAccountGroup
        '
        Me.cboAccountGroup.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAccountGroup.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAccountGroup.FormattingEnabled = True
        Me.cboAccountGroup.Items.AddRange(New Object() {"nach 367", "auf HF", "auf Kosten", "auf verz. Kosten", "auf Kostenzinsen", "auf HF-Zinsen"})
        Me.cboAccountGroup.Location = New System.Drawing.Point(423, 504)
        Me.cboAccountGroup.Name = "cboAccountGroup"
        Me.cboAccountGroup.Size = New System.Drawing.Size(214, 21)
        Me.cboAccountGroup.TabIndex = 125
        Me.ToolTipController1.SetTitle(Me.cboAccountGroup, "Verrechnung der angelegten Zahlung")
        Me.ToolTipController1.SetToolTip(Me.cboAccountGroup, resources.GetString("cboAccountGroup.ToolTip"))
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Enabled = False
        Me.Label39.Location = New System.Drawing.Point(127, 508)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(192, 13)
        Me.Label39.TabIndex = 126
        Me.Label39.Text = "Zahlung anlegen mit Verrechnug auf..."
        Me.ToolTipController1.SetTitle(Me.Label39, "Verrechnung der anzulegenden Zahlung")
        Me.ToolTipController1.SetToolTip(Me.Label39, resources.GetString("Label39.ToolTip"))
        '
        'numAktenzeichenScore
        '
        Me.numAktenzeichenScore.Location = New System.Drawing.Point(423, 363)
        Me.numAktenzeichenScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numAktenzeichenScore.Name = "numAktenzeichenScore"
        Me.numAktenzeichenScore.Size = New System.Drawing.Size(138, 21)
        Me.numAktenzeichenScore.TabIndex = 117
        Me.numAktenzeichenScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numAktenzeichenScore, "Aktenzeichen exakter Treffer")
        Me.ToolTipController1.SetToolTip(Me.numAktenzeichenScore, resources.GetString("numAktenzeichenScore.ToolTip"))
        '
        'numRestForderungScore
        '
        Me.numRestForderungScore.Location = New System.Drawing.Point(423, 207)
        Me.numRestForderungScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRestForderungScore.Name = "numRestForderungScore"
        Me.numRestForderungScore.Size = New System.Drawing.Size(138, 21)
        Me.numRestForderungScore.TabIndex = 113
        Me.numRestForderungScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numRestForderungScore, "Exakter treffer Betrag")
        Me.ToolTipController1.SetToolTip(Me.numRestForderungScore, "Der Betrag stimmt mit einer der Restforderungen exakt überein")
        '
        'numVertragsnummerScore
        '
        Me.numVertragsnummerScore.Location = New System.Drawing.Point(423, 339)
        Me.numVertragsnummerScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVertragsnummerScore.Name = "numVertragsnummerScore"
        Me.numVertragsnummerScore.Size = New System.Drawing.Size(138, 21)
        Me.numVertragsnummerScore.TabIndex = 100
        Me.numVertragsnummerScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numVertragsnummerScore, "Vertragsnummer exakter Treffer")
        Me.ToolTipController1.SetToolTip(Me.numVertragsnummerScore, resources.GetString("numVertragsnummerScore.ToolTip"))
        '
        'numAktenzeichenScoreTolerant
        '
        Me.numAktenzeichenScoreTolerant.Location = New System.Drawing.Point(602, 363)
        Me.numAktenzeichenScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numAktenzeichenScoreTolerant.Name = "numAktenzeichenScoreTolerant"
        Me.numAktenzeichenScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numAktenzeichenScoreTolerant.TabIndex = 145
        Me.numAktenzeichenScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numAktenzeichenScoreTolerant, "Aktenzeichen ""toleranter"" Treffer")
        Me.ToolTipController1.SetToolTip(Me.numAktenzeichenScoreTolerant, resources.GetString("numAktenzeichenScoreTolerant.ToolTip"))
        '
        'numRestForderungScoreInvers
        '
        Me.numRestForderungScoreInvers.Location = New System.Drawing.Point(758, 207)
        Me.numRestForderungScoreInvers.Maximum = New Decimal(New Integer() {0, 0, 0, 0})
        Me.numRestForderungScoreInvers.Minimum = New Decimal(New Integer() {1000000, 0, 0, -2147483648})
        Me.numRestForderungScoreInvers.Name = "numRestForderungScoreInvers"
        Me.numRestForderungScoreInvers.Size = New System.Drawing.Size(138, 21)
        Me.numRestForderungScoreInvers.TabIndex = 144
        Me.numRestForderungScoreInvers.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numRestForderungScoreInvers, "Betrag ""toleranter"" Treffer")
        Me.ToolTipController1.SetToolTip(Me.numRestForderungScoreInvers, "Der Betrag ist kleiner oder gleich einer Restforderung")
        Me.numRestForderungScoreInvers.Value = New Decimal(New Integer() {10000, 0, 0, -2147483648})
        '
        'numVertragsnummerScoreTolerant
        '
        Me.numVertragsnummerScoreTolerant.Location = New System.Drawing.Point(602, 339)
        Me.numVertragsnummerScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVertragsnummerScoreTolerant.Name = "numVertragsnummerScoreTolerant"
        Me.numVertragsnummerScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numVertragsnummerScoreTolerant.TabIndex = 140
        Me.numVertragsnummerScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numVertragsnummerScoreTolerant, "Vertragsnummer ""toleranter"" Treffer")
        Me.ToolTipController1.SetToolTip(Me.numVertragsnummerScoreTolerant, resources.GetString("numVertragsnummerScoreTolerant.ToolTip"))
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Enabled = False
        Me.Label50.Location = New System.Drawing.Point(599, 211)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(124, 13)
        Me.Label50.TabIndex = 154
        Me.Label50.Text = "Betrag > Restschuld =>"
        Me.ToolTipController1.SetTitle(Me.Label50, "Betrag Restforderungen")
        Me.ToolTipController1.SetToolTip(Me.Label50, "Legen Sie hier fest, wie wichtig es ist, dass der Betrag mit einer Restforderung " &
        "übereinstimmt, dies können Rest Kosten, rest Hauptforderung, etc. oder die Gesam" &
        "te Restschuld sein.")
        '
        'btnLoadIniFile
        '
        Me.btnLoadIniFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnLoadIniFile.ImageOptions.Image = My.Resources.Resources.loadpagesetup_16x161
        Me.btnLoadIniFile.Location = New System.Drawing.Point(181, 623)
        Me.btnLoadIniFile.Name = "btnLoadIniFile"
        Me.btnLoadIniFile.Size = New System.Drawing.Size(80, 23)
        Me.btnLoadIniFile.TabIndex = 74
        Me.btnLoadIniFile.Text = "Importdefinition laden"
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel4.Controls.Add(Me.txtRemoveWords)
        Me.Panel4.Controls.Add(Me.Label38)
        Me.Panel4.Controls.Add(Me.chkMaximalbetrag)
        Me.Panel4.Controls.Add(Me.Label3)
        Me.Panel4.Controls.Add(Me.txtBlacklist)
        Me.Panel4.Controls.Add(Me.chkMindestbetrag)
        Me.Panel4.Controls.Add(Me.Label29)
        Me.Panel4.Controls.Add(Me.Label27)
        Me.Panel4.Controls.Add(Me.numMaximalbetrag)
        Me.Panel4.Controls.Add(Me.txtWhitelist)
        Me.Panel4.Controls.Add(Me.Label35)
        Me.Panel4.Controls.Add(Me.numMindestbetrag)
        Me.Panel4.Controls.Add(Me.Label37)
        Me.Panel4.Controls.Add(Me.Label34)
        Me.Panel4.Location = New System.Drawing.Point(1402, 890)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(1114, 270)
        Me.Panel4.TabIndex = 96
        Me.Panel4.Visible = False
        '
        'txtRemoveWords
        '
        Me.txtRemoveWords.Location = New System.Drawing.Point(642, 110)
        Me.txtRemoveWords.Multiline = True
        Me.txtRemoveWords.Name = "txtRemoveWords"
        Me.txtRemoveWords.Size = New System.Drawing.Size(441, 148)
        Me.txtRemoveWords.TabIndex = 103
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Enabled = False
        Me.Label38.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label38.Location = New System.Drawing.Point(639, 61)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(181, 13)
        Me.Label38.TabIndex = 101
        Me.Label38.Text = "Verwendungszweck bereinigen"
        '
        'Label3
        '
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(22, 184)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(623, 27)
        Me.Label3.TabIndex = 96
        Me.Label3.Text = "Nur Buchungen verwenden, die im Verwendungszweck KEINEN der folgenden Text beinha" &
    "lten. (Leer = Alle Buchungen verwenden); Begriffe mit Semikolon trennen..."
        '
        'txtBlacklist
        '
        Me.txtBlacklist.Location = New System.Drawing.Point(22, 213)
        Me.txtBlacklist.Multiline = True
        Me.txtBlacklist.Name = "txtBlacklist"
        Me.txtBlacklist.Size = New System.Drawing.Size(598, 45)
        Me.txtBlacklist.TabIndex = 95
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Enabled = False
        Me.Label29.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label29.Location = New System.Drawing.Point(22, 165)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 13)
        Me.Label29.TabIndex = 94
        Me.Label29.Text = "Blacklist"
        '
        'Label27
        '
        Me.Label27.Enabled = False
        Me.Label27.Location = New System.Drawing.Point(22, 79)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(623, 31)
        Me.Label27.TabIndex = 93
        Me.Label27.Text = "Nur Buchungen verwenden, die im Verwendungszweck mindestens einen der folgenden B" &
    "egriffe beinhalten. (Leer = Alle Buchungen verwenden); Begriffe mit Semikolon tre" &
    "nnen..."
        '
        'numMaximalbetrag
        '
        Me.numMaximalbetrag.DecimalPlaces = 2
        Me.numMaximalbetrag.Enabled = False
        Me.numMaximalbetrag.Location = New System.Drawing.Point(388, 36)
        Me.numMaximalbetrag.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.numMaximalbetrag.Minimum = New Decimal(New Integer() {276447231, 23283, 0, -2147483648})
        Me.numMaximalbetrag.Name = "numMaximalbetrag"
        Me.numMaximalbetrag.Size = New System.Drawing.Size(120, 21)
        Me.numMaximalbetrag.TabIndex = 98
        Me.numMaximalbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtWhitelist
        '
        Me.txtWhitelist.Location = New System.Drawing.Point(22, 110)
        Me.txtWhitelist.Multiline = True
        Me.txtWhitelist.Name = "txtWhitelist"
        Me.txtWhitelist.Size = New System.Drawing.Size(598, 45)
        Me.txtWhitelist.TabIndex = 92
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Enabled = False
        Me.Label35.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(22, 61)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(57, 13)
        Me.Label35.TabIndex = 89
        Me.Label35.Text = "Whitelist"
        '
        'numMindestbetrag
        '
        Me.numMindestbetrag.DecimalPlaces = 2
        Me.numMindestbetrag.Enabled = False
        Me.numMindestbetrag.Location = New System.Drawing.Point(388, 12)
        Me.numMindestbetrag.Maximum = New Decimal(New Integer() {276447231, 23283, 0, 0})
        Me.numMindestbetrag.Minimum = New Decimal(New Integer() {276447231, 23283, 0, -2147483648})
        Me.numMindestbetrag.Name = "numMindestbetrag"
        Me.numMindestbetrag.Size = New System.Drawing.Size(120, 21)
        Me.numMindestbetrag.TabIndex = 97
        Me.numMindestbetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numMindestbetrag.Value = New Decimal(New Integer() {1, 0, 0, 131072})
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label37.Location = New System.Drawing.Point(19, 10)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(118, 14)
        Me.Label37.TabIndex = 31
        Me.Label37.Text = "Buchungen Filtern"
        '
        'Label34
        '
        Me.Label34.Enabled = False
        Me.Label34.Location = New System.Drawing.Point(642, 87)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(441, 31)
        Me.Label34.TabIndex = 102
        Me.Label34.Text = "Folgende Begriffe aus dem Verwendungszweck entfernen. (Mit Semikolon getrennt)"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabel1, Me.tslblKonfigFilename, Me.ToolStripStatusLabel2, Me.tsLblKonfigDefault})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 744)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1022, 22)
        Me.StatusStrip1.TabIndex = 96
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabel1
        '
        Me.ToolStripStatusLabel1.Name = "ToolStripStatusLabel1"
        Me.ToolStripStatusLabel1.Size = New System.Drawing.Size(157, 17)
        Me.ToolStripStatusLabel1.Text = "Aktuelle Konfigurationsdatei"
        '
        'tslblKonfigFilename
        '
        Me.tslblKonfigFilename.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tslblKonfigFilename.Name = "tslblKonfigFilename"
        Me.tslblKonfigFilename.Size = New System.Drawing.Size(16, 17)
        Me.tslblKonfigFilename.Text = "..."
        '
        'ToolStripStatusLabel2
        '
        Me.ToolStripStatusLabel2.Name = "ToolStripStatusLabel2"
        Me.ToolStripStatusLabel2.Size = New System.Drawing.Size(163, 17)
        Me.ToolStripStatusLabel2.Text = "Standard-Konfigurationsdatei"
        '
        'tsLblKonfigDefault
        '
        Me.tsLblKonfigDefault.BorderStyle = System.Windows.Forms.Border3DStyle.Sunken
        Me.tsLblKonfigDefault.Name = "tsLblKonfigDefault"
        Me.tsLblKonfigDefault.Size = New System.Drawing.Size(16, 17)
        Me.tsLblKonfigDefault.Text = "..."
        '
        'TabPane1
        '
        Me.TabPane1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabPane1.Controls.Add(Me.tnpConfig)
        Me.TabPane1.Controls.Add(Me.tnpScoringUndVerrechnung)
        Me.TabPane1.Location = New System.Drawing.Point(0, 0)
        Me.TabPane1.Name = "TabPane1"
        Me.TabPane1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tnpConfig, Me.tnpScoringUndVerrechnung})
        Me.TabPane1.RegularSize = New System.Drawing.Size(1022, 702)
        Me.TabPane1.SelectedPage = Me.tnpConfig
        Me.TabPane1.Size = New System.Drawing.Size(1022, 702)
        Me.TabPane1.TabIndex = 98
        Me.TabPane1.Text = "TabPane1"
        '
        'tnpConfig
        '
        Me.tnpConfig.Caption = "Konfiguration"
        Me.tnpConfig.Controls.Add(Me.SplitContainerControl1)
        Me.tnpConfig.Controls.Add(Me.btnLoadIniFile)
        Me.tnpConfig.Name = "tnpConfig"
        Me.tnpConfig.Size = New System.Drawing.Size(1022, 669)
        '
        'tnpScoringUndVerrechnung
        '
        Me.tnpScoringUndVerrechnung.Caption = "Scorings"
        Me.tnpScoringUndVerrechnung.Controls.Add(Me.SplitContainerControl2)
        Me.tnpScoringUndVerrechnung.Name = "tnpScoringUndVerrechnung"
        Me.tnpScoringUndVerrechnung.Size = New System.Drawing.Size(1022, 669)
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.None
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.IsSplitterFixed = True
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Label23)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.Panel5)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.PanelVisibility = DevExpress.XtraEditors.SplitPanelVisibility.Panel2
        Me.SplitContainerControl2.Size = New System.Drawing.Size(1022, 669)
        Me.SplitContainerControl2.SplitterPosition = 30
        Me.SplitContainerControl2.TabIndex = 97
        '
        'Label23
        '
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(13, 13)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(127, 13)
        Me.Label23.TabIndex = 96
        Me.Label23.Text = "Scoring und Verrechnung"
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel5.Controls.Add(Me.txtBuchungstext)
        Me.Panel5.Controls.Add(Me.Label51)
        Me.Panel5.Controls.Add(Me.GroupBox4)
        Me.Panel5.Controls.Add(Me.Label50)
        Me.Panel5.Controls.Add(Me.numNameAuftraggeberScoreTolerant)
        Me.Panel5.Controls.Add(Me.numNameAuftraggeberScore)
        Me.Panel5.Controls.Add(Me.Label49)
        Me.Panel5.Controls.Add(Me.numNameVWZScoreTolerant)
        Me.Panel5.Controls.Add(Me.numVornameNameVWZScoreTolerant)
        Me.Panel5.Controls.Add(Me.numVornameNameAuftraggeberScoreTolerant)
        Me.Panel5.Controls.Add(Me.Label47)
        Me.Panel5.Controls.Add(Me.numDebitorScoreTolerant)
        Me.Panel5.Controls.Add(Me.numAktenzeichenScoreTolerant)
        Me.Panel5.Controls.Add(Me.numRestForderungScoreInvers)
        Me.Panel5.Controls.Add(Me.numKontoinhaberScoreTolerant)
        Me.Panel5.Controls.Add(Me.numIbanScoreTolerant)
        Me.Panel5.Controls.Add(Me.numObjektSucheScoreTolerant)
        Me.Panel5.Controls.Add(Me.numVertragsnummerScoreTolerant)
        Me.Panel5.Controls.Add(Me.numNameVWZScore)
        Me.Panel5.Controls.Add(Me.Label48)
        Me.Panel5.Controls.Add(Me.numVornameNameVWZScore)
        Me.Panel5.Controls.Add(Me.Label28)
        Me.Panel5.Controls.Add(Me.Label46)
        Me.Panel5.Controls.Add(Me.numVornameNameAuftraggeberScore)
        Me.Panel5.Controls.Add(Me.Label45)
        Me.Panel5.Controls.Add(Me.Label44)
        Me.Panel5.Controls.Add(Me.Label43)
        Me.Panel5.Controls.Add(Me.Label42)
        Me.Panel5.Controls.Add(Me.Label40)
        Me.Panel5.Controls.Add(Me.Label39)
        Me.Panel5.Controls.Add(Me.cboAccountGroup)
        Me.Panel5.Controls.Add(Me.GroupBox3)
        Me.Panel5.Controls.Add(Me.GroupBox2)
        Me.Panel5.Controls.Add(Me.numDebitorScore)
        Me.Panel5.Controls.Add(Me.Label25)
        Me.Panel5.Controls.Add(Me.btnSetDefaultScoring)
        Me.Panel5.Controls.Add(Me.btnLoadDefaultScoring)
        Me.Panel5.Controls.Add(Me.numAktenzeichenScore)
        Me.Panel5.Controls.Add(Me.Label17)
        Me.Panel5.Controls.Add(Me.numAutoZahlungScore)
        Me.Panel5.Controls.Add(Me.Label26)
        Me.Panel5.Controls.Add(Me.numRestForderungScore)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.numMindestdifferenz)
        Me.Panel5.Controls.Add(Me.Label15)
        Me.Panel5.Controls.Add(Me.numKontoinhaberScore)
        Me.Panel5.Controls.Add(Me.numIbanScore)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Controls.Add(Me.Label24)
        Me.Panel5.Controls.Add(Me.numObjektSucheScore)
        Me.Panel5.Controls.Add(Me.numAutoForderungScore)
        Me.Panel5.Controls.Add(Me.Label6)
        Me.Panel5.Controls.Add(Me.Label11)
        Me.Panel5.Controls.Add(Me.numVertragsnummerScore)
        Me.Panel5.Controls.Add(Me.numSchwellwert)
        Me.Panel5.Controls.Add(Me.Label10)
        Me.Panel5.Controls.Add(Me.Label22)
        Me.Panel5.Controls.Add(Me.Label31)
        Me.Panel5.Controls.Add(Me.Label32)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1022, 669)
        Me.Panel5.TabIndex = 95
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GroupBox4.Location = New System.Drawing.Point(11, 61)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(998, 3)
        Me.GroupBox4.TabIndex = 155
        Me.GroupBox4.TabStop = False
        '
        'numNameAuftraggeberScoreTolerant
        '
        Me.numNameAuftraggeberScoreTolerant.Location = New System.Drawing.Point(602, 171)
        Me.numNameAuftraggeberScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numNameAuftraggeberScoreTolerant.Name = "numNameAuftraggeberScoreTolerant"
        Me.numNameAuftraggeberScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numNameAuftraggeberScoreTolerant.TabIndex = 153
        Me.numNameAuftraggeberScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numNameAuftraggeberScore
        '
        Me.numNameAuftraggeberScore.Location = New System.Drawing.Point(423, 171)
        Me.numNameAuftraggeberScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numNameAuftraggeberScore.Name = "numNameAuftraggeberScore"
        Me.numNameAuftraggeberScore.Size = New System.Drawing.Size(138, 21)
        Me.numNameAuftraggeberScore.TabIndex = 152
        Me.numNameAuftraggeberScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Enabled = False
        Me.Label49.Location = New System.Drawing.Point(216, 175)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(153, 13)
        Me.Label49.TabIndex = 151
        Me.Label49.Text = "Nur Schuldner Name gefunden"
        '
        'numNameVWZScoreTolerant
        '
        Me.numNameVWZScoreTolerant.Location = New System.Drawing.Point(602, 291)
        Me.numNameVWZScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numNameVWZScoreTolerant.Name = "numNameVWZScoreTolerant"
        Me.numNameVWZScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numNameVWZScoreTolerant.TabIndex = 150
        Me.numNameVWZScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVornameNameVWZScoreTolerant
        '
        Me.numVornameNameVWZScoreTolerant.Location = New System.Drawing.Point(602, 267)
        Me.numVornameNameVWZScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVornameNameVWZScoreTolerant.Name = "numVornameNameVWZScoreTolerant"
        Me.numVornameNameVWZScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numVornameNameVWZScoreTolerant.TabIndex = 149
        Me.numVornameNameVWZScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numVornameNameAuftraggeberScoreTolerant
        '
        Me.numVornameNameAuftraggeberScoreTolerant.Location = New System.Drawing.Point(602, 147)
        Me.numVornameNameAuftraggeberScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVornameNameAuftraggeberScoreTolerant.Name = "numVornameNameAuftraggeberScoreTolerant"
        Me.numVornameNameAuftraggeberScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numVornameNameAuftraggeberScoreTolerant.TabIndex = 148
        Me.numVornameNameAuftraggeberScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Enabled = False
        Me.Label47.Location = New System.Drawing.Point(601, 74)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(100, 13)
        Me.Label47.TabIndex = 147
        Me.Label47.Text = """toleranter"" Treffer"
        '
        'numDebitorScoreTolerant
        '
        Me.numDebitorScoreTolerant.Location = New System.Drawing.Point(602, 387)
        Me.numDebitorScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numDebitorScoreTolerant.Name = "numDebitorScoreTolerant"
        Me.numDebitorScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numDebitorScoreTolerant.TabIndex = 146
        Me.numDebitorScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numKontoinhaberScoreTolerant
        '
        Me.numKontoinhaberScoreTolerant.Location = New System.Drawing.Point(602, 123)
        Me.numKontoinhaberScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numKontoinhaberScoreTolerant.Name = "numKontoinhaberScoreTolerant"
        Me.numKontoinhaberScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numKontoinhaberScoreTolerant.TabIndex = 143
        Me.numKontoinhaberScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numIbanScoreTolerant
        '
        Me.numIbanScoreTolerant.Location = New System.Drawing.Point(602, 91)
        Me.numIbanScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numIbanScoreTolerant.Name = "numIbanScoreTolerant"
        Me.numIbanScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numIbanScoreTolerant.TabIndex = 142
        Me.numIbanScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numObjektSucheScoreTolerant
        '
        Me.numObjektSucheScoreTolerant.Location = New System.Drawing.Point(602, 315)
        Me.numObjektSucheScoreTolerant.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjektSucheScoreTolerant.Name = "numObjektSucheScoreTolerant"
        Me.numObjektSucheScoreTolerant.Size = New System.Drawing.Size(138, 21)
        Me.numObjektSucheScoreTolerant.TabIndex = 141
        Me.numObjektSucheScoreTolerant.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numNameVWZScore
        '
        Me.numNameVWZScore.Location = New System.Drawing.Point(423, 291)
        Me.numNameVWZScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numNameVWZScore.Name = "numNameVWZScore"
        Me.numNameVWZScore.Size = New System.Drawing.Size(138, 21)
        Me.numNameVWZScore.TabIndex = 139
        Me.numNameVWZScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Enabled = False
        Me.Label48.Location = New System.Drawing.Point(214, 295)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(153, 13)
        Me.Label48.TabIndex = 138
        Me.Label48.Text = "Nur Schuldner Name gefunden"
        '
        'numVornameNameVWZScore
        '
        Me.numVornameNameVWZScore.Location = New System.Drawing.Point(423, 267)
        Me.numVornameNameVWZScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVornameNameVWZScore.Name = "numVornameNameVWZScore"
        Me.numVornameNameVWZScore.Size = New System.Drawing.Size(138, 21)
        Me.numVornameNameVWZScore.TabIndex = 137
        Me.numVornameNameVWZScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Enabled = False
        Me.Label28.Location = New System.Drawing.Point(214, 271)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(189, 13)
        Me.Label28.TabIndex = 136
        Me.Label28.Text = "Schuldner Vorname + Name gefunden"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Enabled = False
        Me.Label46.Location = New System.Drawing.Point(214, 96)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(130, 13)
        Me.Label46.TabIndex = 133
        Me.Label46.Text = "Schuldner IBAN gefunden"
        '
        'numVornameNameAuftraggeberScore
        '
        Me.numVornameNameAuftraggeberScore.Location = New System.Drawing.Point(423, 147)
        Me.numVornameNameAuftraggeberScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVornameNameAuftraggeberScore.Name = "numVornameNameAuftraggeberScore"
        Me.numVornameNameAuftraggeberScore.Size = New System.Drawing.Size(138, 21)
        Me.numVornameNameAuftraggeberScore.TabIndex = 132
        Me.numVornameNameAuftraggeberScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Enabled = False
        Me.Label45.Location = New System.Drawing.Point(214, 151)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(189, 13)
        Me.Label45.TabIndex = 131
        Me.Label45.Text = "Schuldner Vorname + Name gefunden"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Enabled = False
        Me.Label44.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label44.Location = New System.Drawing.Point(101, 244)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(137, 16)
        Me.Label44.TabIndex = 130
        Me.Label44.Text = "Verwendungszweck"
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Enabled = False
        Me.Label43.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(101, 209)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(52, 16)
        Me.Label43.TabIndex = 129
        Me.Label43.Text = "Betrag"
        '
        'Label42
        '
        Me.Label42.AutoSize = True
        Me.Label42.Enabled = False
        Me.Label42.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label42.Location = New System.Drawing.Point(101, 125)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(97, 16)
        Me.Label42.TabIndex = 128
        Me.Label42.Text = "Auftraggeber"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Enabled = False
        Me.Label40.Location = New System.Drawing.Point(422, 74)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(81, 13)
        Me.Label40.TabIndex = 127
        Me.Label40.Text = "Exakter Treffer"
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GroupBox3.Location = New System.Drawing.Point(19, 490)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(998, 3)
        Me.GroupBox3.TabIndex = 123
        Me.GroupBox3.TabStop = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.GroupBox2.Location = New System.Drawing.Point(15, 420)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(998, 3)
        Me.GroupBox2.TabIndex = 122
        Me.GroupBox2.TabStop = False
        '
        'numDebitorScore
        '
        Me.numDebitorScore.Location = New System.Drawing.Point(423, 387)
        Me.numDebitorScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numDebitorScore.Name = "numDebitorScore"
        Me.numDebitorScore.Size = New System.Drawing.Size(138, 21)
        Me.numDebitorScore.TabIndex = 121
        Me.numDebitorScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Enabled = False
        Me.Label25.Location = New System.Drawing.Point(214, 391)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(42, 13)
        Me.Label25.TabIndex = 120
        Me.Label25.Text = "Debitor"
        '
        'btnSetDefaultScoring
        '
        Me.btnSetDefaultScoring.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSetDefaultScoring.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSetDefaultScoring.ImageOptions.Image = CType(resources.GetObject("btnSetDefaultScoring.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSetDefaultScoring.Location = New System.Drawing.Point(810, 626)
        Me.btnSetDefaultScoring.Name = "btnSetDefaultScoring"
        Me.btnSetDefaultScoring.Size = New System.Drawing.Size(204, 26)
        Me.btnSetDefaultScoring.TabIndex = 119
        Me.btnSetDefaultScoring.Text = "Score-Werte als Standard speichern"
        '
        'btnLoadDefaultScoring
        '
        Me.btnLoadDefaultScoring.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnLoadDefaultScoring.ImageOptions.Image = My.Resources.Resources.groupfieldcollection_16x16
        Me.btnLoadDefaultScoring.Location = New System.Drawing.Point(810, 74)
        Me.btnLoadDefaultScoring.Name = "btnLoadDefaultScoring"
        Me.btnLoadDefaultScoring.Size = New System.Drawing.Size(204, 26)
        Me.btnLoadDefaultScoring.TabIndex = 118
        Me.btnLoadDefaultScoring.Text = "Standard-Score-Werte laden"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Enabled = False
        Me.Label17.Location = New System.Drawing.Point(214, 367)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(71, 13)
        Me.Label17.TabIndex = 116
        Me.Label17.Text = "Aktenzeichen"
        '
        'numAutoZahlungScore
        '
        Me.numAutoZahlungScore.Location = New System.Drawing.Point(928, 368)
        Me.numAutoZahlungScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numAutoZahlungScore.Name = "numAutoZahlungScore"
        Me.numAutoZahlungScore.Size = New System.Drawing.Size(138, 21)
        Me.numAutoZahlungScore.TabIndex = 115
        Me.numAutoZahlungScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numAutoZahlungScore.Visible = False
        '
        'numKontoinhaberScore
        '
        Me.numKontoinhaberScore.Location = New System.Drawing.Point(423, 123)
        Me.numKontoinhaberScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numKontoinhaberScore.Name = "numKontoinhaberScore"
        Me.numKontoinhaberScore.Size = New System.Drawing.Size(138, 21)
        Me.numKontoinhaberScore.TabIndex = 109
        Me.numKontoinhaberScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numIbanScore
        '
        Me.numIbanScore.Location = New System.Drawing.Point(423, 91)
        Me.numIbanScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numIbanScore.Name = "numIbanScore"
        Me.numIbanScore.Size = New System.Drawing.Size(138, 21)
        Me.numIbanScore.TabIndex = 108
        Me.numIbanScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Enabled = False
        Me.Label20.Location = New System.Drawing.Point(214, 127)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(170, 13)
        Me.Label20.TabIndex = 107
        Me.Label20.Text = "Schuldner Kontoinhaber gefunden"
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.Enabled = False
        Me.Label24.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label24.Location = New System.Drawing.Point(101, 96)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(39, 16)
        Me.Label24.TabIndex = 106
        Me.Label24.Text = "IBAN"
        '
        'numObjektSucheScore
        '
        Me.numObjektSucheScore.Location = New System.Drawing.Point(423, 315)
        Me.numObjektSucheScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjektSucheScore.Name = "numObjektSucheScore"
        Me.numObjektSucheScore.Size = New System.Drawing.Size(138, 21)
        Me.numObjektSucheScore.TabIndex = 105
        Me.numObjektSucheScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'numAutoForderungScore
        '
        Me.numAutoForderungScore.Location = New System.Drawing.Point(928, 343)
        Me.numAutoForderungScore.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numAutoForderungScore.Name = "numAutoForderungScore"
        Me.numAutoForderungScore.Size = New System.Drawing.Size(138, 21)
        Me.numAutoForderungScore.TabIndex = 104
        Me.numAutoForderungScore.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.numAutoForderungScore.Visible = False
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Enabled = False
        Me.Label6.Location = New System.Drawing.Point(214, 319)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(132, 13)
        Me.Label6.TabIndex = 103
        Me.Label6.Text = "ObjektSuche (pro Treffer)"
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label31.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label31.Location = New System.Drawing.Point(19, 10)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(53, 14)
        Me.Label31.TabIndex = 31
        Me.Label31.Text = "Scoring"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Enabled = False
        Me.Label32.Location = New System.Drawing.Point(214, 343)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(86, 13)
        Me.Label32.TabIndex = 38
        Me.Label32.Text = "Vertragsnummer"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.SpreadsheetControl1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.btnChooseFile)
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.txtFilename)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1022, 669)
        Me.SplitContainerControl1.SplitterPosition = 351
        Me.SplitContainerControl1.TabIndex = 99
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSave.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSave.ImageOptions.Image = CType(resources.GetObject("btnSave.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSave.Location = New System.Drawing.Point(6, 708)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(148, 32)
        Me.btnSave.TabIndex = 100
        Me.btnSave.Text = "Speichern"
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Enabled = False
        Me.Label51.Location = New System.Drawing.Point(127, 531)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(90, 13)
        Me.Label51.TabIndex = 156
        Me.Label51.Text = "mit Buchungstext"
        Me.ToolTipController1.SetTitle(Me.Label51, "Verrechnung der anzulegenden Zahlung")
        Me.ToolTipController1.SetToolTip(Me.Label51, resources.GetString("Label51.ToolTip"))
        '
        'txtBuchungstext
        '
        Me.txtBuchungstext.Location = New System.Drawing.Point(423, 531)
        Me.txtBuchungstext.Name = "txtBuchungstext"
        Me.txtBuchungstext.Size = New System.Drawing.Size(319, 21)
        Me.txtBuchungstext.TabIndex = 157
        Me.txtBuchungstext.Text = "Zahlung von { Auftraggeber } "
        '
        'btnReReadColumns
        '
        Me.btnReReadColumns.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReReadColumns.ImageOptions.Image = My.Resources.Resources.groupfieldcollection_16x16
        Me.btnReReadColumns.Location = New System.Drawing.Point(656, 15)
        Me.btnReReadColumns.Name = "btnReReadColumns"
        Me.btnReReadColumns.Size = New System.Drawing.Size(359, 26)
        Me.btnReReadColumns.TabIndex = 90
        Me.btnReReadColumns.Text = "Spalten neu einlesen und automatisch erkennen"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.cboDatumSpalte)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Location = New System.Drawing.Point(6, 120)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1009, 35)
        Me.Panel1.TabIndex = 91
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label2.Location = New System.Drawing.Point(19, 10)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(48, 14)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Datum"
        '
        'cboDatumSpalte
        '
        Me.cboDatumSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboDatumSpalte.FormattingEnabled = True
        Me.cboDatumSpalte.Location = New System.Drawing.Point(388, 6)
        Me.cboDatumSpalte.Name = "cboDatumSpalte"
        Me.cboDatumSpalte.Size = New System.Drawing.Size(232, 21)
        Me.cboDatumSpalte.TabIndex = 9
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel2.Controls.Add(Me.Label14)
        Me.Panel2.Controls.Add(Me.cboBetragSpalte)
        Me.Panel2.Controls.Add(Me.Label5)
        Me.Panel2.Location = New System.Drawing.Point(6, 158)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(1009, 35)
        Me.Panel2.TabIndex = 92
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label5.Location = New System.Drawing.Point(19, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(48, 14)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "Betrag"
        '
        'cboBetragSpalte
        '
        Me.cboBetragSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBetragSpalte.FormattingEnabled = True
        Me.cboBetragSpalte.Location = New System.Drawing.Point(388, 7)
        Me.cboBetragSpalte.Name = "cboBetragSpalte"
        Me.cboBetragSpalte.Size = New System.Drawing.Size(232, 21)
        Me.cboBetragSpalte.TabIndex = 13
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Enabled = False
        Me.Label14.Location = New System.Drawing.Point(639, 11)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(177, 13)
        Me.Label14.TabIndex = 96
        Me.Label14.Text = "Betragsfeld der Konto-Import-Datei"
        Me.ToolTipController1.SetTitle(Me.Label14, "Betragsfeld")
        Me.ToolTipController1.SetToolTip(Me.Label14, "Betragsfeld der Konto-Import-Datei")
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel3.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel3.Controls.Add(Me.Label21)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.Label12)
        Me.Panel3.Controls.Add(Me.Label9)
        Me.Panel3.Controls.Add(Me.cboVerwendungszweckSpalte)
        Me.Panel3.Controls.Add(Me.Label36)
        Me.Panel3.Controls.Add(Me.Label4)
        Me.Panel3.Controls.Add(Me.Label8)
        Me.Panel3.Controls.Add(Me.cboAuftraggeberSpalte)
        Me.Panel3.Controls.Add(Me.cboIBANSpalte)
        Me.Panel3.Location = New System.Drawing.Point(6, 196)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1009, 110)
        Me.Panel3.TabIndex = 93
        '
        'cboIBANSpalte
        '
        Me.cboIBANSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboIBANSpalte.FormattingEnabled = True
        Me.cboIBANSpalte.Items.AddRange(New Object() {"-", "Immer wenn positiver Betrag", "Immer wenn negativer Betrag", "Immer wenn Betrag Null ist"})
        Me.cboIBANSpalte.Location = New System.Drawing.Point(388, 53)
        Me.cboIBANSpalte.Name = "cboIBANSpalte"
        Me.cboIBANSpalte.Size = New System.Drawing.Size(232, 21)
        Me.cboIBANSpalte.TabIndex = 22
        '
        'cboAuftraggeberSpalte
        '
        Me.cboAuftraggeberSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAuftraggeberSpalte.FormattingEnabled = True
        Me.cboAuftraggeberSpalte.Items.AddRange(New Object() {"-", "Immer wenn positiver Betrag", "Immer wenn negativer Betrag", "Immer wenn Betrag Null ist"})
        Me.cboAuftraggeberSpalte.Location = New System.Drawing.Point(388, 27)
        Me.cboAuftraggeberSpalte.Name = "cboAuftraggeberSpalte"
        Me.cboAuftraggeberSpalte.Size = New System.Drawing.Size(232, 21)
        Me.cboAuftraggeberSpalte.TabIndex = 18
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Enabled = False
        Me.Label8.Location = New System.Drawing.Point(199, 59)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(31, 13)
        Me.Label8.TabIndex = 38
        Me.Label8.Text = "IBAN"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label4.Location = New System.Drawing.Point(19, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(254, 14)
        Me.Label4.TabIndex = 31
        Me.Label4.Text = "Identifizieren der Forderungsaufstellung"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Enabled = False
        Me.Label36.Location = New System.Drawing.Point(199, 33)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(72, 13)
        Me.Label36.TabIndex = 89
        Me.Label36.Text = "Auftraggeber"
        '
        'cboVerwendungszweckSpalte
        '
        Me.cboVerwendungszweckSpalte.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboVerwendungszweckSpalte.FormattingEnabled = True
        Me.cboVerwendungszweckSpalte.Items.AddRange(New Object() {"-", "Immer wenn positiver Betrag", "Immer wenn negativer Betrag", "Immer wenn Betrag Null ist"})
        Me.cboVerwendungszweckSpalte.Location = New System.Drawing.Point(388, 79)
        Me.cboVerwendungszweckSpalte.Name = "cboVerwendungszweckSpalte"
        Me.cboVerwendungszweckSpalte.Size = New System.Drawing.Size(232, 21)
        Me.cboVerwendungszweckSpalte.TabIndex = 90
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Enabled = False
        Me.Label9.Location = New System.Drawing.Point(199, 85)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(101, 13)
        Me.Label9.TabIndex = 91
        Me.Label9.Text = "Verwendungszweck"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Enabled = False
        Me.Label12.Location = New System.Drawing.Point(639, 35)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(250, 13)
        Me.Label12.TabIndex = 94
        Me.Label12.Text = "Kontoinhaber oder Name, Vorname des Schuldners"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Enabled = False
        Me.Label13.Location = New System.Drawing.Point(639, 61)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(106, 13)
        Me.Label13.TabIndex = 95
        Me.Label13.Text = "IBAN des Schuldners"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Enabled = False
        Me.Label21.Location = New System.Drawing.Point(639, 87)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(72, 13)
        Me.Label21.TabIndex = 96
        Me.Label21.Text = "* siehe unten"
        '
        'Panel6
        '
        Me.Panel6.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel6.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel6.Controls.Add(Me.btnClearFileSpec)
        Me.Panel6.Controls.Add(Me.txtFileSpec)
        Me.Panel6.Controls.Add(Me.btnChooseExportFolder)
        Me.Panel6.Controls.Add(Me.txtExportFolder)
        Me.Panel6.Controls.Add(Me.cboEncoding)
        Me.Panel6.Controls.Add(Me.Label16)
        Me.Panel6.Controls.Add(Me.chkDescending)
        Me.Panel6.Controls.Add(Me.chkUseQuotes)
        Me.Panel6.Controls.Add(Me.Label18)
        Me.Panel6.Controls.Add(Me.Label7)
        Me.Panel6.Controls.Add(Me.numUeberschriften)
        Me.Panel6.Controls.Add(Me.Label30)
        Me.Panel6.Location = New System.Drawing.Point(6, 47)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(1009, 70)
        Me.Panel6.TabIndex = 95
        '
        'Label30
        '
        Me.Label30.AutoSize = True
        Me.Label30.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label30.ForeColor = System.Drawing.Color.DarkBlue
        Me.Label30.Location = New System.Drawing.Point(19, 10)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(135, 14)
        Me.Label30.TabIndex = 6
        Me.Label30.Text = "Überschriften in Zeile"
        Me.ToolTipController1.SetTitle(Me.Label30, "Überschriftenzeile")
        Me.ToolTipController1.SetToolTip(Me.Label30, "Nummer der Zeile (mit 1 beginnend), die die Überschriften enthält, unmittelbar dan" &
        "ach beginnen die Datenzeilen")
        '
        'numUeberschriften
        '
        Me.numUeberschriften.Location = New System.Drawing.Point(201, 10)
        Me.numUeberschriften.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numUeberschriften.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUeberschriften.Name = "numUeberschriften"
        Me.numUeberschriften.Size = New System.Drawing.Size(138, 21)
        Me.numUeberschriften.TabIndex = 100
        Me.numUeberschriften.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.numUeberschriften, "Zeile mit den Spaltenüberschriften")
        Me.ToolTipController1.SetToolTip(Me.numUeberschriften, "Hier beginnt die eigentliche Datentabelle. Wichtig ist die nummer der zeile mit d" &
        "enÜberschriften. unmittelbar danach beginnen die Datenzeilen.")
        Me.numUeberschriften.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Enabled = False
        Me.Label7.Location = New System.Drawing.Point(646, 14)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(96, 13)
        Me.Label7.TabIndex = 101
        Me.Label7.Text = "Export-Verzeichnis"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Enabled = False
        Me.Label18.Location = New System.Drawing.Point(646, 38)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(101, 13)
        Me.Label18.TabIndex = 103
        Me.Label18.Text = "Dateinamen-Muster"
        '
        'chkUseQuotes
        '
        Me.chkUseQuotes.AutoSize = True
        Me.chkUseQuotes.Location = New System.Drawing.Point(388, 14)
        Me.chkUseQuotes.Name = "chkUseQuotes"
        Me.chkUseQuotes.Size = New System.Drawing.Size(118, 17)
        Me.chkUseQuotes.TabIndex = 105
        Me.chkUseQuotes.Text = "Anführungszeichen"
        Me.chkUseQuotes.UseVisualStyleBackColor = True
        '
        'chkDescending
        '
        Me.chkDescending.AutoSize = True
        Me.chkDescending.Checked = True
        Me.chkDescending.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDescending.Location = New System.Drawing.Point(388, 37)
        Me.chkDescending.Name = "chkDescending"
        Me.chkDescending.Size = New System.Drawing.Size(207, 17)
        Me.chkDescending.TabIndex = 106
        Me.chkDescending.Text = "Reihenfolge (nach Datum) absteigend"
        Me.ToolTipController1.SetTitle(Me.chkDescending, "Reihenfolge absteigend")
        Me.ToolTipController1.SetToolTip(Me.chkDescending, "Die Buchungen in der Datei sind nach Datum absteigend sortiert")
        Me.chkDescending.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Enabled = False
        Me.Label16.Location = New System.Drawing.Point(97, 41)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(50, 13)
        Me.Label16.TabIndex = 107
        Me.Label16.Text = "Encoding"
        '
        'cboEncoding
        '
        Me.cboEncoding.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboEncoding.FormattingEnabled = True
        Me.cboEncoding.Location = New System.Drawing.Point(201, 38)
        Me.cboEncoding.Name = "cboEncoding"
        Me.cboEncoding.Size = New System.Drawing.Size(138, 21)
        Me.cboEncoding.TabIndex = 108
        '
        'txtExportFolder
        '
        Me.txtExportFolder.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtExportFolder.Location = New System.Drawing.Point(760, 14)
        Me.txtExportFolder.Name = "txtExportFolder"
        Me.txtExportFolder.Size = New System.Drawing.Size(206, 21)
        Me.txtExportFolder.TabIndex = 109
        '
        'btnChooseExportFolder
        '
        Me.btnChooseExportFolder.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnChooseExportFolder.Location = New System.Drawing.Point(966, 14)
        Me.btnChooseExportFolder.Name = "btnChooseExportFolder"
        Me.btnChooseExportFolder.Size = New System.Drawing.Size(35, 21)
        Me.btnChooseExportFolder.TabIndex = 110
        Me.btnChooseExportFolder.Text = "..."
        Me.btnChooseExportFolder.ToolTip = "Wählen Sie hier ein Quellverzeichnise (Konto-Export) aus"
        Me.btnChooseExportFolder.ToolTipTitle = "Auswahl des Quellverzeichnisses für den Import"
        '
        'txtFileSpec
        '
        Me.txtFileSpec.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtFileSpec.Location = New System.Drawing.Point(760, 38)
        Me.txtFileSpec.Name = "txtFileSpec"
        Me.txtFileSpec.Size = New System.Drawing.Size(206, 21)
        Me.txtFileSpec.TabIndex = 111
        '
        'btnClearFileSpec
        '
        Me.btnClearFileSpec.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClearFileSpec.ImageOptions.Image = CType(resources.GetObject("btnClearFileSpec.ImageOptions.Image"), System.Drawing.Image)
        Me.btnClearFileSpec.Location = New System.Drawing.Point(966, 38)
        Me.btnClearFileSpec.Name = "btnClearFileSpec"
        Me.btnClearFileSpec.Size = New System.Drawing.Size(35, 21)
        Me.btnClearFileSpec.TabIndex = 112
        Me.btnClearFileSpec.ToolTip = "Löschen Sie hier die Filtermask für Dateinamen"
        Me.btnClearFileSpec.ToolTipTitle = "Auswahl der Konto-Export-Datei von der Bank"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Enabled = False
        Me.Label33.Font = New System.Drawing.Font("Tahoma", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label33.Location = New System.Drawing.Point(26, 22)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(217, 14)
        Me.Label33.TabIndex = 110
        Me.Label33.Text = "Name dieser Import-Konfiguration"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(395, 18)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(232, 21)
        Me.txtName.TabIndex = 111
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Enabled = False
        Me.Label41.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label41.Location = New System.Drawing.Point(293, 20)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(101, 16)
        Me.Label41.TabIndex = 113
        Me.Label41.Text = "Zahlungsimport-"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label41)
        Me.GroupBox1.Controls.Add(Me.txtName)
        Me.GroupBox1.Controls.Add(Me.Label33)
        Me.GroupBox1.Controls.Add(Me.Panel6)
        Me.GroupBox1.Controls.Add(Me.Panel3)
        Me.GroupBox1.Controls.Add(Me.Panel2)
        Me.GroupBox1.Controls.Add(Me.Panel1)
        Me.GroupBox1.Controls.Add(Me.btnReReadColumns)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1022, 308)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Definition / Zuordnung"
        '
        'dxZahlungsImport
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1022, 766)
        Me.Controls.Add(Me.TabPane1)
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Panel4)
        Me.MaximumSize = New System.Drawing.Size(14400, 798)
        Me.MinimumSize = New System.Drawing.Size(1024, 798)
        Me.Name = "dxZahlungsImport"
        Me.Text = "Zahlungsimport CSV"
        CType(Me.numMindestdifferenz, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numSchwellwert, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAktenzeichenScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRestForderungScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVertragsnummerScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAktenzeichenScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRestForderungScoreInvers, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVertragsnummerScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        CType(Me.numMaximalbetrag, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numMindestbetrag, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPane1.ResumeLayout(False)
        Me.tnpConfig.ResumeLayout(False)
        Me.tnpScoringUndVerrechnung.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel1.ResumeLayout(False)
        Me.SplitContainerControl2.Panel1.PerformLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.numNameAuftraggeberScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameAuftraggeberScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameVWZScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVornameNameVWZScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVornameNameAuftraggeberScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDebitorScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKontoinhaberScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIbanScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjektSucheScoreTolerant, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numNameVWZScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVornameNameVWZScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVornameNameAuftraggeberScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numDebitorScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAutoZahlungScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numKontoinhaberScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numIbanScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjektSucheScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAutoForderungScore, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        Me.SplitContainerControl1.Panel1.PerformLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        Me.Panel6.ResumeLayout(False)
        Me.Panel6.PerformLayout()
        CType(Me.numUeberschriften, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
