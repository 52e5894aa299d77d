Partial Class dxPrintPrepare
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxPrintPrepare))
        Me.FluentDesignFormContainer1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.NavigationFrame1 = New DevExpress.XtraBars.Navigation.NavigationFrame()
        Me.navPageLogo = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.radLinksOben = New System.Windows.Forms.RadioButton()
        Me.radLinksUnten = New System.Windows.Forms.RadioButton()
        Me.radRechtsOben = New System.Windows.Forms.RadioButton()
        Me.radRechtsUnten = New System.Windows.Forms.RadioButton()
        Me.lblBeispielTabelle = New System.Windows.Forms.Label()
        Me.btnUebernehmen = New System.Windows.Forms.Button()
        Me.lblBeispielUeberschrift = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.chk100Percent = New System.Windows.Forms.CheckBox()
        Me.cboFontHeader = New System.Windows.Forms.ComboBox()
        Me.txtLogoFilename = New System.Windows.Forms.TextBox()
        Me.btnSelectLogoFilename = New DevExpress.XtraEditors.SimpleButton()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.chkUseLogo = New System.Windows.Forms.CheckBox()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.cboFontTable = New System.Windows.Forms.ComboBox()
        Me.numHoehe = New System.Windows.Forms.NumericUpDown()
        Me.numBreite = New System.Windows.Forms.NumericUpDown()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.numAbstandVertikal = New System.Windows.Forms.NumericUpDown()
        Me.numAbstandHorizontal = New System.Windows.Forms.NumericUpDown()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.navPagePrintOptions = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.grpOrientation = New System.Windows.Forms.GroupBox()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.radHochformat = New System.Windows.Forms.RadioButton()
        Me.radQuerformat = New System.Windows.Forms.RadioButton()
        Me.grpNeueZinsen = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.radNeueZinsenEinfach = New System.Windows.Forms.RadioButton()
        Me.radNeueZinsenAusfuehrlich = New System.Windows.Forms.RadioButton()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStand = New System.Windows.Forms.CheckBox()
        Me.LinkAnwaltsdaten = New System.Windows.Forms.LinkLabel()
        Me.chkIBAN = New System.Windows.Forms.CheckBox()
        Me.txtZusatztext = New System.Windows.Forms.TextBox()
        Me.chkZusatztext = New System.Windows.Forms.CheckBox()
        Me.txtWeitererText = New System.Windows.Forms.TextBox()
        Me.chkWeitererText = New System.Windows.Forms.CheckBox()
        Me.chkZuZahlenderBetrag = New System.Windows.Forms.CheckBox()
        Me.chkDelayedPayment = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.chkSums = New System.Windows.Forms.CheckBox()
        Me.dtpInterestDay = New System.Windows.Forms.DateTimePicker()
        Me.chkInterestUntilToday = New System.Windows.Forms.CheckBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radZinsAbsolut = New System.Windows.Forms.RadioButton()
        Me.radZinsUEB = New System.Windows.Forms.RadioButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label69 = New System.Windows.Forms.Label()
        Me.txtTitel = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.dtpZahlungsplanBis = New System.Windows.Forms.DateTimePicker()
        Me.radPreview = New System.Windows.Forms.RadioButton()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.radExcerpt = New System.Windows.Forms.RadioButton()
        Me.radAll = New System.Windows.Forms.RadioButton()
        Me.dtpExcerptUntil = New System.Windows.Forms.DateTimePicker()
        Me.navPageLoadSave = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.Label70 = New System.Windows.Forms.Label()
        Me.SimpleButton1 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSaveAs = New DevExpress.XtraEditors.SimpleButton()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.GroupBox12 = New System.Windows.Forms.GroupBox()
        Me.GroupBox15 = New System.Windows.Forms.GroupBox()
        Me.btnSelectPath = New System.Windows.Forms.Button()
        Me.Label58 = New System.Windows.Forms.Label()
        Me.txtDocumentFolder = New System.Windows.Forms.TextBox()
        Me.Label59 = New System.Windows.Forms.Label()
        Me.navPageDocuments = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GridControlDocuments = New DevExpress.XtraGrid.GridControl()
        Me.GridViewDocuments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSelected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTyp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDruckenMitPDF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWiedervorlage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWVL_shown = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBeschreibung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMemo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPdfText = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateiname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSize = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSizeText = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileHash = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtAm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtVon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.navPageAnwaltsDaten = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.chkRaBankdaten = New System.Windows.Forms.CheckBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.GroupBox10 = New System.Windows.Forms.GroupBox()
        Me.Label49 = New System.Windows.Forms.Label()
        Me.Label38 = New System.Windows.Forms.Label()
        Me.Label48 = New System.Windows.Forms.Label()
        Me.GroupBox9 = New System.Windows.Forms.GroupBox()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Label47 = New System.Windows.Forms.Label()
        Me.Label39 = New System.Windows.Forms.Label()
        Me.Label46 = New System.Windows.Forms.Label()
        Me.Label40 = New System.Windows.Forms.Label()
        Me.Label45 = New System.Windows.Forms.Label()
        Me.Label41 = New System.Windows.Forms.Label()
        Me.Label44 = New System.Windows.Forms.Label()
        Me.Label42 = New System.Windows.Forms.Label()
        Me.Label43 = New System.Windows.Forms.Label()
        Me.GroupBox16 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.Label37 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Label36 = New System.Windows.Forms.Label()
        Me.Label28 = New System.Windows.Forms.Label()
        Me.Label29 = New System.Windows.Forms.Label()
        Me.Label35 = New System.Windows.Forms.Label()
        Me.Label30 = New System.Windows.Forms.Label()
        Me.Label31 = New System.Windows.Forms.Label()
        Me.Label32 = New System.Windows.Forms.Label()
        Me.Label33 = New System.Windows.Forms.Label()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.Label34 = New System.Windows.Forms.Label()
        Me.txtRaBank = New System.Windows.Forms.TextBox()
        Me.Label50 = New System.Windows.Forms.Label()
        Me.txtRaBIC = New System.Windows.Forms.TextBox()
        Me.Label51 = New System.Windows.Forms.Label()
        Me.Label52 = New System.Windows.Forms.Label()
        Me.Label53 = New System.Windows.Forms.Label()
        Me.Label54 = New System.Windows.Forms.Label()
        Me.txtRaIBAN = New System.Windows.Forms.TextBox()
        Me.Label55 = New System.Windows.Forms.Label()
        Me.Label56 = New System.Windows.Forms.Label()
        Me.txtRaEmail = New System.Windows.Forms.TextBox()
        Me.Label57 = New System.Windows.Forms.Label()
        Me.Label60 = New System.Windows.Forms.Label()
        Me.txtRaPlzOrt = New System.Windows.Forms.TextBox()
        Me.Label61 = New System.Windows.Forms.Label()
        Me.Label62 = New System.Windows.Forms.Label()
        Me.txtRaStrasse = New System.Windows.Forms.TextBox()
        Me.Label63 = New System.Windows.Forms.Label()
        Me.Label64 = New System.Windows.Forms.Label()
        Me.txtRaZusatz = New System.Windows.Forms.TextBox()
        Me.Label65 = New System.Windows.Forms.Label()
        Me.Label66 = New System.Windows.Forms.Label()
        Me.txtRaName = New System.Windows.Forms.TextBox()
        Me.Label67 = New System.Windows.Forms.Label()
        Me.Label68 = New System.Windows.Forms.Label()
        Me.navPageSonstiges = New DevExpress.XtraBars.Navigation.NavigationPage()
        Me.chkRemoveLink = New System.Windows.Forms.CheckBox()
        Me.lblError = New DevExpress.XtraEditors.LabelControl()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.AccordionControlElement1 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.accPrintOptions = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.accLogo = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.accDocuments = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.accLoadSave = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement3 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.AccordionControlElement2 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.accAnwalt = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.FluentDesignFormControl1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.DocumentLinkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.FluentDesignFormContainer1.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.NavigationFrame1.SuspendLayout()
        Me.navPageLogo.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numHoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBreite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAbstandVertikal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAbstandHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPagePrintOptions.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpOrientation.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpNeueZinsen.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.navPageLoadSave.SuspendLayout()
        Me.navPageDocuments.SuspendLayout()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl3.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl3.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl3.SuspendLayout()
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl4.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl4.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl4.Panel2.SuspendLayout()
        Me.SplitContainerControl4.SuspendLayout()
        CType(Me.GridControlDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.navPageAnwaltsDaten.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox9.SuspendLayout()
        Me.GroupBox16.SuspendLayout()
        Me.navPageSonstiges.SuspendLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FluentDesignFormContainer1
        '
        Me.FluentDesignFormContainer1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.FluentDesignFormContainer1.Appearance.Options.UseBackColor = True
        Me.FluentDesignFormContainer1.Controls.Add(Me.SplitContainerControl1)
        Me.FluentDesignFormContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FluentDesignFormContainer1.Location = New System.Drawing.Point(173, 31)
        Me.FluentDesignFormContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormContainer1.Name = "FluentDesignFormContainer1"
        Me.FluentDesignFormContainer1.Size = New System.Drawing.Size(840, 522)
        Me.FluentDesignFormContainer1.TabIndex = 0
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.NavigationFrame1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblError)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnApply)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnOK)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(840, 522)
        Me.SplitContainerControl1.SplitterPosition = 41
        Me.SplitContainerControl1.TabIndex = 1
        '
        'NavigationFrame1
        '
        Me.NavigationFrame1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.NavigationFrame1.Appearance.Options.UseBackColor = True
        Me.NavigationFrame1.Controls.Add(Me.navPageLogo)
        Me.NavigationFrame1.Controls.Add(Me.navPagePrintOptions)
        Me.NavigationFrame1.Controls.Add(Me.navPageLoadSave)
        Me.NavigationFrame1.Controls.Add(Me.navPageDocuments)
        Me.NavigationFrame1.Controls.Add(Me.navPageAnwaltsDaten)
        Me.NavigationFrame1.Controls.Add(Me.navPageSonstiges)
        Me.NavigationFrame1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.NavigationFrame1.Location = New System.Drawing.Point(0, 0)
        Me.NavigationFrame1.Name = "NavigationFrame1"
        Me.NavigationFrame1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.navPagePrintOptions, Me.navPageLogo, Me.navPageDocuments, Me.navPageLoadSave, Me.navPageAnwaltsDaten, Me.navPageSonstiges})
        Me.NavigationFrame1.SelectedPage = Me.navPagePrintOptions
        Me.NavigationFrame1.Size = New System.Drawing.Size(840, 471)
        Me.NavigationFrame1.TabIndex = 0
        Me.NavigationFrame1.Text = "NavigationFrame1"
        Me.NavigationFrame1.TransitionAnimationProperties.FrameInterval = 1000
        '
        'navPageLogo
        '
        Me.navPageLogo.Controls.Add(Me.TableLayoutPanel1)
        Me.navPageLogo.Name = "navPageLogo"
        Me.navPageLogo.Padding = New System.Windows.Forms.Padding(3)
        Me.navPageLogo.Size = New System.Drawing.Size(840, 471)
        Me.navPageLogo.Tag = "1"
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 10
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 318.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 13.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 132.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 59.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 191.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 10.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox5, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.GroupBox4, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBeispielTabelle, 8, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.btnUebernehmen, 8, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.lblBeispielUeberschrift, 8, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label15, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label24, 8, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Label25, 8, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.chk100Percent, 3, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.cboFontHeader, 8, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.txtLogoFilename, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.btnSelectLogoFilename, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label6, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.chkUseLogo, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Label26, 8, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.cboFontTable, 8, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.numHoehe, 3, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.numBreite, 4, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Label22, 3, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label23, 4, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Label21, 3, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.numAbstandVertikal, 3, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.numAbstandHorizontal, 4, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Label8, 3, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label9, 4, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Label7, 3, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(1, 0)
        Me.TableLayoutPanel1.Margin = New System.Windows.Forms.Padding(2)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 9
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 16.49484!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 83.50516!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 37.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 43.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 24.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 30.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 106.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 173.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(839, 480)
        Me.TableLayoutPanel1.TabIndex = 36
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.PictureBox1)
        Me.GroupBox5.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox5.Location = New System.Drawing.Point(2, 308)
        Me.GroupBox5.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox5.Size = New System.Drawing.Size(314, 170)
        Me.GroupBox5.TabIndex = 21
        Me.GroupBox5.TabStop = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(0, 7)
        Me.PictureBox1.Margin = New System.Windows.Forms.Padding(2)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(64, 53)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.radLinksOben)
        Me.GroupBox4.Controls.Add(Me.radLinksUnten)
        Me.GroupBox4.Controls.Add(Me.radRechtsOben)
        Me.GroupBox4.Controls.Add(Me.radRechtsUnten)
        Me.GroupBox4.Location = New System.Drawing.Point(2, 202)
        Me.GroupBox4.Margin = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Padding = New System.Windows.Forms.Padding(2)
        Me.GroupBox4.Size = New System.Drawing.Size(314, 102)
        Me.GroupBox4.TabIndex = 10
        Me.GroupBox4.TabStop = False
        '
        'radLinksOben
        '
        Me.radLinksOben.AutoSize = True
        Me.radLinksOben.Checked = True
        Me.radLinksOben.Location = New System.Drawing.Point(9, 21)
        Me.radLinksOben.Margin = New System.Windows.Forms.Padding(2)
        Me.radLinksOben.Name = "radLinksOben"
        Me.radLinksOben.Size = New System.Drawing.Size(75, 17)
        Me.radLinksOben.TabIndex = 6
        Me.radLinksOben.TabStop = True
        Me.radLinksOben.Text = "Links oben"
        Me.radLinksOben.UseVisualStyleBackColor = True
        '
        'radLinksUnten
        '
        Me.radLinksUnten.AutoSize = True
        Me.radLinksUnten.Location = New System.Drawing.Point(9, 77)
        Me.radLinksUnten.Margin = New System.Windows.Forms.Padding(2)
        Me.radLinksUnten.Name = "radLinksUnten"
        Me.radLinksUnten.Size = New System.Drawing.Size(79, 17)
        Me.radLinksUnten.TabIndex = 9
        Me.radLinksUnten.TabStop = True
        Me.radLinksUnten.Text = "Links unten"
        Me.radLinksUnten.UseVisualStyleBackColor = True
        '
        'radRechtsOben
        '
        Me.radRechtsOben.AutoSize = True
        Me.radRechtsOben.Location = New System.Drawing.Point(210, 21)
        Me.radRechtsOben.Margin = New System.Windows.Forms.Padding(2)
        Me.radRechtsOben.Name = "radRechtsOben"
        Me.radRechtsOben.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radRechtsOben.Size = New System.Drawing.Size(85, 17)
        Me.radRechtsOben.TabIndex = 7
        Me.radRechtsOben.TabStop = True
        Me.radRechtsOben.Text = "Rechts oben"
        Me.radRechtsOben.UseVisualStyleBackColor = True
        '
        'radRechtsUnten
        '
        Me.radRechtsUnten.AutoSize = True
        Me.radRechtsUnten.Location = New System.Drawing.Point(206, 77)
        Me.radRechtsUnten.Margin = New System.Windows.Forms.Padding(2)
        Me.radRechtsUnten.Name = "radRechtsUnten"
        Me.radRechtsUnten.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.radRechtsUnten.Size = New System.Drawing.Size(89, 17)
        Me.radRechtsUnten.TabIndex = 8
        Me.radRechtsUnten.TabStop = True
        Me.radRechtsUnten.Text = "Rechts unten"
        Me.radRechtsUnten.UseVisualStyleBackColor = True
        '
        'lblBeispielTabelle
        '
        Me.lblBeispielTabelle.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBeispielTabelle.AutoSize = True
        Me.lblBeispielTabelle.Location = New System.Drawing.Point(640, 200)
        Me.lblBeispielTabelle.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBeispielTabelle.Name = "lblBeispielTabelle"
        Me.lblBeispielTabelle.Size = New System.Drawing.Size(187, 106)
        Me.lblBeispielTabelle.TabIndex = 32
        Me.lblBeispielTabelle.Text = "Beispiel-Tabellen-Text"
        Me.lblBeispielTabelle.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'btnUebernehmen
        '
        Me.btnUebernehmen.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnUebernehmen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnUebernehmen.Location = New System.Drawing.Point(641, 444)
        Me.btnUebernehmen.Name = "btnUebernehmen"
        Me.btnUebernehmen.Size = New System.Drawing.Size(185, 33)
        Me.btnUebernehmen.TabIndex = 22
        Me.btnUebernehmen.Text = "Übernehmen"
        Me.btnUebernehmen.UseVisualStyleBackColor = True
        '
        'lblBeispielUeberschrift
        '
        Me.lblBeispielUeberschrift.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblBeispielUeberschrift.AutoSize = True
        Me.lblBeispielUeberschrift.Location = New System.Drawing.Point(640, 113)
        Me.lblBeispielUeberschrift.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.lblBeispielUeberschrift.Name = "lblBeispielUeberschrift"
        Me.lblBeispielUeberschrift.Size = New System.Drawing.Size(187, 24)
        Me.lblBeispielUeberschrift.TabIndex = 31
        Me.lblBeispielUeberschrift.Text = "Beispiel-Überschrift"
        Me.lblBeispielUeberschrift.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label15
        '
        Me.Label15.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.ForeColor = System.Drawing.Color.DimGray
        Me.Label15.Location = New System.Drawing.Point(2, 167)
        Me.Label15.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(314, 33)
        Me.Label15.TabIndex = 24
        Me.Label15.Text = "(Darstellung nur zur Veranschaulichung. Die Größen und Seitenverhältnisse stimmen" &
    " nicht!)"
        '
        'Label24
        '
        Me.Label24.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(640, 33)
        Me.Label24.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label24.Name = "Label24"
        Me.Label24.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label24.Size = New System.Drawing.Size(187, 37)
        Me.Label24.TabIndex = 13
        Me.Label24.Text = "Schriftart Header"
        '
        'Label25
        '
        Me.Label25.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label25.AutoSize = True
        Me.Label25.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label25.Location = New System.Drawing.Point(640, 5)
        Me.Label25.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(187, 28)
        Me.Label25.TabIndex = 5
        Me.Label25.Text = "Schriftarten"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'chk100Percent
        '
        Me.chk100Percent.AutoSize = True
        Me.chk100Percent.Location = New System.Drawing.Point(371, 308)
        Me.chk100Percent.Margin = New System.Windows.Forms.Padding(2)
        Me.chk100Percent.Name = "chk100Percent"
        Me.chk100Percent.Size = New System.Drawing.Size(128, 17)
        Me.chk100Percent.TabIndex = 20
        Me.chk100Percent.Text = "Originalgräße (100% , keine Änderung)"
        Me.chk100Percent.UseVisualStyleBackColor = True
        '
        'cboFontHeader
        '
        Me.cboFontHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFontHeader.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontHeader.FormattingEnabled = True
        Me.cboFontHeader.Location = New System.Drawing.Point(640, 72)
        Me.cboFontHeader.Margin = New System.Windows.Forms.Padding(2)
        Me.cboFontHeader.Name = "cboFontHeader"
        Me.cboFontHeader.Size = New System.Drawing.Size(187, 21)
        Me.cboFontHeader.TabIndex = 27
        '
        'txtLogoFilename
        '
        Me.txtLogoFilename.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogoFilename.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtLogoFilename.Location = New System.Drawing.Point(2, 72)
        Me.txtLogoFilename.Margin = New System.Windows.Forms.Padding(2)
        Me.txtLogoFilename.Name = "txtLogoFilename"
        Me.txtLogoFilename.Size = New System.Drawing.Size(314, 24)
        Me.txtLogoFilename.TabIndex = 1
        '
        'btnSelectLogoFilename
        '
        Me.btnSelectLogoFilename.Location = New System.Drawing.Point(320, 72)
        Me.btnSelectLogoFilename.Margin = New System.Windows.Forms.Padding(2)
        Me.btnSelectLogoFilename.Name = "btnSelectLogoFilename"
        Me.btnSelectLogoFilename.Size = New System.Drawing.Size(26, 21)
        Me.btnSelectLogoFilename.TabIndex = 3
        Me.btnSelectLogoFilename.Text = "..."
        '
        'Label6
        '
        Me.Label6.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(2, 33)
        Me.Label6.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(314, 37)
        Me.Label6.TabIndex = 2
        Me.Label6.Text = "Dateiname der Logo-Datei (.bmp-Datei)"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'chkUseLogo
        '
        Me.chkUseLogo.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.chkUseLogo.AutoSize = True
        Me.chkUseLogo.Location = New System.Drawing.Point(2, 7)
        Me.chkUseLogo.Margin = New System.Windows.Forms.Padding(2)
        Me.chkUseLogo.Name = "chkUseLogo"
        Me.chkUseLogo.Size = New System.Drawing.Size(314, 24)
        Me.chkUseLogo.TabIndex = 0
        Me.chkUseLogo.Text = "Logo (Grafik) mit in die PDF-Datei einbauen"
        Me.chkUseLogo.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label26.AutoSize = True
        Me.Label26.Location = New System.Drawing.Point(640, 137)
        Me.Label26.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(187, 30)
        Me.Label26.TabIndex = 13
        Me.Label26.Text = "Schriftart Tabelle"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'cboFontTable
        '
        Me.cboFontTable.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboFontTable.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFontTable.FormattingEnabled = True
        Me.cboFontTable.Location = New System.Drawing.Point(640, 169)
        Me.cboFontTable.Margin = New System.Windows.Forms.Padding(2)
        Me.cboFontTable.Name = "cboFontTable"
        Me.cboFontTable.Size = New System.Drawing.Size(187, 21)
        Me.cboFontTable.TabIndex = 29
        '
        'numHoehe
        '
        Me.numHoehe.Location = New System.Drawing.Point(371, 202)
        Me.numHoehe.Margin = New System.Windows.Forms.Padding(2)
        Me.numHoehe.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.numHoehe.Name = "numHoehe"
        Me.numHoehe.Size = New System.Drawing.Size(58, 21)
        Me.numHoehe.TabIndex = 17
        Me.numHoehe.Value = New Decimal(New Integer() {120, 0, 0, 0})
        '
        'numBreite
        '
        Me.numBreite.Location = New System.Drawing.Point(503, 202)
        Me.numBreite.Margin = New System.Windows.Forms.Padding(2)
        Me.numBreite.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.numBreite.Name = "numBreite"
        Me.numBreite.Size = New System.Drawing.Size(55, 21)
        Me.numBreite.TabIndex = 15
        Me.numBreite.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'Label22
        '
        Me.Label22.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label22.AutoSize = True
        Me.Label22.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label22.Location = New System.Drawing.Point(371, 167)
        Me.Label22.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(128, 33)
        Me.Label22.TabIndex = 11
        Me.Label22.Text = "Höhe"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label23
        '
        Me.Label23.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label23.AutoSize = True
        Me.Label23.Location = New System.Drawing.Point(503, 167)
        Me.Label23.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(55, 33)
        Me.Label23.TabIndex = 13
        Me.Label23.Text = "Breite"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label21.AutoSize = True
        Me.Label21.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label21.Location = New System.Drawing.Point(371, 137)
        Me.Label21.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(128, 30)
        Me.Label21.TabIndex = 5
        Me.Label21.Text = "Größe der Grafik"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'numAbstandVertikal
        '
        Me.numAbstandVertikal.Location = New System.Drawing.Point(371, 115)
        Me.numAbstandVertikal.Margin = New System.Windows.Forms.Padding(2)
        Me.numAbstandVertikal.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.numAbstandVertikal.Name = "numAbstandVertikal"
        Me.numAbstandVertikal.Size = New System.Drawing.Size(58, 21)
        Me.numAbstandVertikal.TabIndex = 12
        '
        'numAbstandHorizontal
        '
        Me.numAbstandHorizontal.Location = New System.Drawing.Point(503, 115)
        Me.numAbstandHorizontal.Margin = New System.Windows.Forms.Padding(2)
        Me.numAbstandHorizontal.Maximum = New Decimal(New Integer() {1200, 0, 0, 0})
        Me.numAbstandHorizontal.Name = "numAbstandHorizontal"
        Me.numAbstandHorizontal.Size = New System.Drawing.Size(55, 21)
        Me.numAbstandHorizontal.TabIndex = 4
        '
        'Label8
        '
        Me.Label8.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Tahoma", 8.25!)
        Me.Label8.Location = New System.Drawing.Point(371, 70)
        Me.Label8.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label8.Name = "Label8"
        Me.Label8.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label8.Size = New System.Drawing.Size(128, 43)
        Me.Label8.TabIndex = 11
        Me.Label8.Text = "Abstand vertikal (Y-Achse)"
        '
        'Label9
        '
        Me.Label9.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(503, 70)
        Me.Label9.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label9.Name = "Label9"
        Me.Label9.Padding = New System.Windows.Forms.Padding(0, 3, 0, 0)
        Me.Label9.Size = New System.Drawing.Size(55, 43)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "Abstand Horizontal (X-Achse)"
        '
        'Label7
        '
        Me.Label7.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(371, 33)
        Me.Label7.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(128, 37)
        Me.Label7.TabIndex = 5
        Me.Label7.Text = "Position der Grafik"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'navPagePrintOptions
        '
        Me.navPagePrintOptions.Controls.Add(Me.SplitContainerControl2)
        Me.navPagePrintOptions.Name = "navPagePrintOptions"
        Me.navPagePrintOptions.Padding = New System.Windows.Forms.Padding(3)
        Me.navPagePrintOptions.Size = New System.Drawing.Size(840, 471)
        Me.navPagePrintOptions.Tag = "0"
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl2.Appearance.Options.UseBackColor = True
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.IsSplitterFixed = True
        Me.SplitContainerControl2.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerControl2.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainerControl2.Name = "SplitContainerControl2"
        '
        'SplitContainerControl2.Panel1
        '
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Label14)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.ToggleSwitch1)
        Me.SplitContainerControl2.Panel1.Controls.Add(Me.Label1)
        Me.SplitContainerControl2.Panel1.Text = "Panel1"
        '
        'SplitContainerControl2.Panel2
        '
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grpOrientation)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grpNeueZinsen)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.ShowSplitGlyph = DevExpress.Utils.DefaultBoolean.[False]
        Me.SplitContainerControl2.Size = New System.Drawing.Size(834, 465)
        Me.SplitContainerControl2.SplitterPosition = 90
        Me.SplitContainerControl2.TabIndex = 9
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(377, 54)
        Me.Label14.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(260, 13)
        Me.Label14.TabIndex = 2
        Me.Label14.Text = "(Forderungsaufstellung oder Zahlungsplan drucken?)"
        '
        'ToggleSwitch1
        '
        Me.ToggleSwitch1.Location = New System.Drawing.Point(56, 47)
        Me.ToggleSwitch1.Margin = New System.Windows.Forms.Padding(2)
        Me.ToggleSwitch1.Name = "ToggleSwitch1"
        Me.ToggleSwitch1.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ToggleSwitch1.Properties.Appearance.Options.UseFont = True
        Me.ToggleSwitch1.Properties.NullText = "..."
        Me.ToggleSwitch1.Properties.OffText = "Forderungsaufstellung"
        Me.ToggleSwitch1.Properties.OnText = "Zahlungsplan"
        Me.ToggleSwitch1.Size = New System.Drawing.Size(297, 21)
        Me.ToggleSwitch1.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(17, 8)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(816, 23)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Das Programm erstellt nun eine Forderungsaufstellung in Micorosft Word bzw. als P" &
    "DF Datei und druckt diese aus. Wählen Sie bitte die Optionen zur Erstellung aus!" &
    ""
        '
        'grpOrientation
        '
        Me.grpOrientation.BackColor = System.Drawing.Color.Transparent
        Me.grpOrientation.Controls.Add(Me.PictureEdit1)
        Me.grpOrientation.Controls.Add(Me.Label5)
        Me.grpOrientation.Controls.Add(Me.radHochformat)
        Me.grpOrientation.Controls.Add(Me.radQuerformat)
        Me.grpOrientation.Location = New System.Drawing.Point(15, 7)
        Me.grpOrientation.Name = "grpOrientation"
        Me.grpOrientation.Size = New System.Drawing.Size(339, 88)
        Me.grpOrientation.TabIndex = 7
        Me.grpOrientation.TabStop = False
        Me.grpOrientation.Text = "Format"
        '
        'PictureEdit1
        '
        Me.PictureEdit1.Cursor = System.Windows.Forms.Cursors.Default
        Me.PictureEdit1.EditValue = resources.GetObject("PictureEdit1.EditValue")
        Me.PictureEdit1.Location = New System.Drawing.Point(227, 15)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.Auto
        Me.PictureEdit1.Size = New System.Drawing.Size(61, 63)
        Me.PictureEdit1.TabIndex = 7
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(173, 84)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(0, 13)
        Me.Label5.TabIndex = 6
        '
        'radHochformat
        '
        Me.radHochformat.AutoSize = True
        Me.radHochformat.Location = New System.Drawing.Point(22, 51)
        Me.radHochformat.Name = "radHochformat"
        Me.radHochformat.Size = New System.Drawing.Size(81, 17)
        Me.radHochformat.TabIndex = 1
        Me.radHochformat.Text = "Hochformat"
        Me.radHochformat.UseVisualStyleBackColor = True
        '
        'radQuerformat
        '
        Me.radQuerformat.AutoSize = True
        Me.radQuerformat.Checked = True
        Me.radQuerformat.Location = New System.Drawing.Point(22, 28)
        Me.radQuerformat.Name = "radQuerformat"
        Me.radQuerformat.Size = New System.Drawing.Size(81, 17)
        Me.radQuerformat.TabIndex = 0
        Me.radQuerformat.TabStop = True
        Me.radQuerformat.Text = "Querformat"
        Me.radQuerformat.UseVisualStyleBackColor = True
        '
        'grpNeueZinsen
        '
        Me.grpNeueZinsen.BackColor = System.Drawing.Color.Transparent
        Me.grpNeueZinsen.Controls.Add(Me.Panel2)
        Me.grpNeueZinsen.Location = New System.Drawing.Point(373, 7)
        Me.grpNeueZinsen.Name = "grpNeueZinsen"
        Me.grpNeueZinsen.Size = New System.Drawing.Size(458, 88)
        Me.grpNeueZinsen.TabIndex = 6
        Me.grpNeueZinsen.TabStop = False
        Me.grpNeueZinsen.Text = "Neue Zinsen, Forderungen u. Kosten ausführlich darstellen (in Verrechnungsspalten" &
    ")"
        '
        'Panel2
        '
        Me.Panel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel2.Controls.Add(Me.radNeueZinsenEinfach)
        Me.Panel2.Controls.Add(Me.radNeueZinsenAusfuehrlich)
        Me.Panel2.Location = New System.Drawing.Point(7, 21)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(445, 55)
        Me.Panel2.TabIndex = 0
        '
        'radNeueZinsenEinfach
        '
        Me.radNeueZinsenEinfach.AutoSize = True
        Me.radNeueZinsenEinfach.Location = New System.Drawing.Point(8, 30)
        Me.radNeueZinsenEinfach.Name = "radNeueZinsenEinfach"
        Me.radNeueZinsenEinfach.Size = New System.Drawing.Size(442, 17)
        Me.radNeueZinsenEinfach.TabIndex = 1
        Me.radNeueZinsenEinfach.Text = "Einfach: Neue Zinsen, Forderungen u. Kosten NICHT in Verrechnungsspalten eintrage" &
    "n"
        Me.radNeueZinsenEinfach.UseVisualStyleBackColor = True
        '
        'radNeueZinsenAusfuehrlich
        '
        Me.radNeueZinsenAusfuehrlich.AutoSize = True
        Me.radNeueZinsenAusfuehrlich.Checked = True
        Me.radNeueZinsenAusfuehrlich.Location = New System.Drawing.Point(8, 6)
        Me.radNeueZinsenAusfuehrlich.Name = "radNeueZinsenAusfuehrlich"
        Me.radNeueZinsenAusfuehrlich.Size = New System.Drawing.Size(429, 17)
        Me.radNeueZinsenAusfuehrlich.TabIndex = 0
        Me.radNeueZinsenAusfuehrlich.TabStop = True
        Me.radNeueZinsenAusfuehrlich.Text = "Ausführlich: Neue Zinsen, Forderungen u. Kosten in Verrechnungsspalten eintragen " &
    ""
        Me.radNeueZinsenAusfuehrlich.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkStand)
        Me.GroupBox1.Controls.Add(Me.LinkAnwaltsdaten)
        Me.GroupBox1.Controls.Add(Me.chkIBAN)
        Me.GroupBox1.Controls.Add(Me.txtZusatztext)
        Me.GroupBox1.Controls.Add(Me.chkZusatztext)
        Me.GroupBox1.Controls.Add(Me.txtWeitererText)
        Me.GroupBox1.Controls.Add(Me.chkWeitererText)
        Me.GroupBox1.Controls.Add(Me.chkZuZahlenderBetrag)
        Me.GroupBox1.Controls.Add(Me.chkDelayedPayment)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.chkSums)
        Me.GroupBox1.Controls.Add(Me.dtpInterestDay)
        Me.GroupBox1.Controls.Add(Me.chkInterestUntilToday)
        Me.GroupBox1.Location = New System.Drawing.Point(373, 102)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 276)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "zusätzliche Buchungszeilen oder Ausgaben"
        '
        'chkStand
        '
        Me.chkStand.AutoSize = True
        Me.chkStand.Checked = True
        Me.chkStand.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkStand.Location = New System.Drawing.Point(15, 173)
        Me.chkStand.Name = "chkStand"
        Me.chkStand.Size = New System.Drawing.Size(154, 17)
        Me.chkStand.TabIndex = 12
        Me.chkStand.Text = """Stand (Datum)"" ausgeben"
        Me.chkStand.UseVisualStyleBackColor = True
        '
        'LinkAnwaltsdaten
        '
        Me.LinkAnwaltsdaten.AutoSize = True
        Me.LinkAnwaltsdaten.Location = New System.Drawing.Point(196, 199)
        Me.LinkAnwaltsdaten.Name = "LinkAnwaltsdaten"
        Me.LinkAnwaltsdaten.Size = New System.Drawing.Size(147, 13)
        Me.LinkAnwaltsdaten.TabIndex = 11
        Me.LinkAnwaltsdaten.TabStop = True
        Me.LinkAnwaltsdaten.Text = "-> Anwaltsdaten (IBAN, BIC)"
        '
        'chkIBAN
        '
        Me.chkIBAN.AutoSize = True
        Me.chkIBAN.Checked = True
        Me.chkIBAN.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIBAN.Location = New System.Drawing.Point(15, 197)
        Me.chkIBAN.Name = "chkIBAN"
        Me.chkIBAN.Size = New System.Drawing.Size(144, 17)
        Me.chkIBAN.TabIndex = 10
        Me.chkIBAN.Text = "Kontoverbindung Anwalt"
        Me.chkIBAN.UseVisualStyleBackColor = True
        '
        'txtZusatztext
        '
        Me.txtZusatztext.Location = New System.Drawing.Point(40, 98)
        Me.txtZusatztext.Name = "txtZusatztext"
        Me.txtZusatztext.Size = New System.Drawing.Size(409, 21)
        Me.txtZusatztext.TabIndex = 9
        '
        'chkZusatztext
        '
        Me.chkZusatztext.AutoSize = True
        Me.chkZusatztext.Checked = True
        Me.chkZusatztext.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZusatztext.Location = New System.Drawing.Point(15, 76)
        Me.chkZusatztext.Name = "chkZusatztext"
        Me.chkZusatztext.Size = New System.Drawing.Size(147, 17)
        Me.chkZusatztext.TabIndex = 8
        Me.chkZusatztext.Text = "Zusatztext (fester Text):"
        Me.chkZusatztext.UseVisualStyleBackColor = True
        '
        'txtWeitererText
        '
        Me.txtWeitererText.Location = New System.Drawing.Point(41, 244)
        Me.txtWeitererText.Name = "txtWeitererText"
        Me.txtWeitererText.Size = New System.Drawing.Size(407, 21)
        Me.txtWeitererText.TabIndex = 7
        '
        'chkWeitererText
        '
        Me.chkWeitererText.AutoSize = True
        Me.chkWeitererText.Checked = True
        Me.chkWeitererText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWeitererText.Location = New System.Drawing.Point(15, 222)
        Me.chkWeitererText.Name = "chkWeitererText"
        Me.chkWeitererText.Size = New System.Drawing.Size(97, 17)
        Me.chkWeitererText.TabIndex = 6
        Me.chkWeitererText.Text = "Weiterer Text:"
        Me.chkWeitererText.UseVisualStyleBackColor = True
        '
        'chkZuZahlenderBetrag
        '
        Me.chkZuZahlenderBetrag.AutoSize = True
        Me.chkZuZahlenderBetrag.Checked = True
        Me.chkZuZahlenderBetrag.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZuZahlenderBetrag.Location = New System.Drawing.Point(15, 149)
        Me.chkZuZahlenderBetrag.Name = "chkZuZahlenderBetrag"
        Me.chkZuZahlenderBetrag.Size = New System.Drawing.Size(243, 17)
        Me.chkZuZahlenderBetrag.TabIndex = 5
        Me.chkZuZahlenderBetrag.Text = "Zu zahlender Betrag (aktuelle Gesamtsumme)"
        Me.chkZuZahlenderBetrag.UseVisualStyleBackColor = True
        '
        'chkDelayedPayment
        '
        Me.chkDelayedPayment.AutoSize = True
        Me.chkDelayedPayment.Checked = True
        Me.chkDelayedPayment.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkDelayedPayment.Location = New System.Drawing.Point(15, 51)
        Me.chkDelayedPayment.Name = "chkDelayedPayment"
        Me.chkDelayedPayment.Size = New System.Drawing.Size(283, 17)
        Me.chkDelayedPayment.TabIndex = 4
        Me.chkDelayedPayment.Text = "bei verspäteter Zahlung ... (Ausgabe Zinsen pro Tag)"
        Me.chkDelayedPayment.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(122, 114)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(0, 13)
        Me.Label2.TabIndex = 3
        '
        'chkSums
        '
        Me.chkSums.AutoSize = True
        Me.chkSums.Checked = True
        Me.chkSums.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkSums.Location = New System.Drawing.Point(15, 124)
        Me.chkSums.Name = "chkSums"
        Me.chkSums.Size = New System.Drawing.Size(66, 17)
        Me.chkSums.TabIndex = 2
        Me.chkSums.Text = "Summen"
        Me.chkSums.UseVisualStyleBackColor = True
        '
        'dtpInterestDay
        '
        Me.dtpInterestDay.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpInterestDay.Location = New System.Drawing.Point(145, 23)
        Me.dtpInterestDay.Name = "dtpInterestDay"
        Me.dtpInterestDay.Size = New System.Drawing.Size(107, 21)
        Me.dtpInterestDay.TabIndex = 1
        '
        'chkInterestUntilToday
        '
        Me.chkInterestUntilToday.AutoSize = True
        Me.chkInterestUntilToday.Checked = True
        Me.chkInterestUntilToday.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkInterestUntilToday.Location = New System.Drawing.Point(15, 27)
        Me.chkInterestUntilToday.Name = "chkInterestUntilToday"
        Me.chkInterestUntilToday.Size = New System.Drawing.Size(104, 17)
        Me.chkInterestUntilToday.TabIndex = 0
        Me.chkInterestUntilToday.Text = "Zinsen bis heute"
        Me.chkInterestUntilToday.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 285)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(339, 93)
        Me.GroupBox3.TabIndex = 5
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Ausgabe Zinssatz 'über Basiszinssatz'"
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.radZinsAbsolut)
        Me.Panel1.Controls.Add(Me.radZinsUEB)
        Me.Panel1.Location = New System.Drawing.Point(7, 21)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(325, 55)
        Me.Panel1.TabIndex = 0
        '
        'radZinsAbsolut
        '
        Me.radZinsAbsolut.AutoSize = True
        Me.radZinsAbsolut.Location = New System.Drawing.Point(15, 31)
        Me.radZinsAbsolut.Name = "radZinsAbsolut"
        Me.radZinsAbsolut.Size = New System.Drawing.Size(299, 17)
        Me.radZinsAbsolut.TabIndex = 1
        Me.radZinsAbsolut.Text = "absoluter Zinssatz ohne weitere Angabe (z.B.: ""8,12 %"")"
        Me.radZinsAbsolut.UseVisualStyleBackColor = True
        '
        'radZinsUEB
        '
        Me.radZinsUEB.AutoSize = True
        Me.radZinsUEB.Checked = True
        Me.radZinsUEB.Location = New System.Drawing.Point(15, 7)
        Me.radZinsUEB.Name = "radZinsUEB"
        Me.radZinsUEB.Size = New System.Drawing.Size(270, 17)
        Me.radZinsUEB.TabIndex = 0
        Me.radZinsUEB.TabStop = True
        Me.radZinsUEB.Text = "relativer Zinssatz + Angabe 'üB' (z.B.: ""5,00% üB"")"
        Me.radZinsUEB.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox2.Controls.Add(Me.Label69)
        Me.GroupBox2.Controls.Add(Me.txtTitel)
        Me.GroupBox2.Controls.Add(Me.Label3)
        Me.GroupBox2.Controls.Add(Me.dtpZahlungsplanBis)
        Me.GroupBox2.Controls.Add(Me.radPreview)
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.radExcerpt)
        Me.GroupBox2.Controls.Add(Me.radAll)
        Me.GroupBox2.Controls.Add(Me.dtpExcerptUntil)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 102)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(339, 173)
        Me.GroupBox2.TabIndex = 2
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Optionen"
        '
        'Label69
        '
        Me.Label69.AutoSize = True
        Me.Label69.Location = New System.Drawing.Point(19, 118)
        Me.Label69.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label69.Name = "Label69"
        Me.Label69.Size = New System.Drawing.Size(237, 13)
        Me.Label69.TabIndex = 11
        Me.Label69.Text = "Titel: ""Forderungsaufstellung nach § 367 BGB *"""
        '
        'txtTitel
        '
        Me.txtTitel.Location = New System.Drawing.Point(22, 134)
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.Size = New System.Drawing.Size(311, 21)
        Me.txtTitel.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(173, 84)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 6
        '
        'dtpZahlungsplanBis
        '
        Me.dtpZahlungsplanBis.Enabled = False
        Me.dtpZahlungsplanBis.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZahlungsplanBis.Location = New System.Drawing.Point(226, 83)
        Me.dtpZahlungsplanBis.Name = "dtpZahlungsplanBis"
        Me.dtpZahlungsplanBis.Size = New System.Drawing.Size(107, 21)
        Me.dtpZahlungsplanBis.TabIndex = 5
        '
        'radPreview
        '
        Me.radPreview.AutoSize = True
        Me.radPreview.Location = New System.Drawing.Point(22, 84)
        Me.radPreview.Name = "radPreview"
        Me.radPreview.Size = New System.Drawing.Size(212, 17)
        Me.radPreview.TabIndex = 4
        Me.radPreview.Text = "Zahlungsplan erstellen bis höchstens..."
        Me.radPreview.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(184, 57)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(20, 13)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "bis"
        '
        'radExcerpt
        '
        Me.radExcerpt.AutoSize = True
        Me.radExcerpt.Location = New System.Drawing.Point(22, 55)
        Me.radExcerpt.Name = "radExcerpt"
        Me.radExcerpt.Size = New System.Drawing.Size(136, 17)
        Me.radExcerpt.TabIndex = 1
        Me.radExcerpt.Text = "Nur Auszug erstellen..."
        Me.radExcerpt.UseVisualStyleBackColor = True
        '
        'radAll
        '
        Me.radAll.AutoSize = True
        Me.radAll.Checked = True
        Me.radAll.Location = New System.Drawing.Point(22, 25)
        Me.radAll.Name = "radAll"
        Me.radAll.Size = New System.Drawing.Size(222, 17)
        Me.radAll.TabIndex = 0
        Me.radAll.TabStop = True
        Me.radAll.Text = "Gesamte Forderungsaufstellung erstellen"
        Me.radAll.UseVisualStyleBackColor = True
        '
        'dtpExcerptUntil
        '
        Me.dtpExcerptUntil.Enabled = False
        Me.dtpExcerptUntil.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpExcerptUntil.Location = New System.Drawing.Point(226, 53)
        Me.dtpExcerptUntil.Name = "dtpExcerptUntil"
        Me.dtpExcerptUntil.Size = New System.Drawing.Size(107, 21)
        Me.dtpExcerptUntil.TabIndex = 1
        '
        'navPageLoadSave
        '
        Me.navPageLoadSave.Controls.Add(Me.Label70)
        Me.navPageLoadSave.Controls.Add(Me.SimpleButton1)
        Me.navPageLoadSave.Controls.Add(Me.btnSaveAs)
        Me.navPageLoadSave.Controls.Add(Me.Label11)
        Me.navPageLoadSave.Controls.Add(Me.Label18)
        Me.navPageLoadSave.Controls.Add(Me.GroupBox12)
        Me.navPageLoadSave.Controls.Add(Me.GroupBox15)
        Me.navPageLoadSave.Controls.Add(Me.btnSelectPath)
        Me.navPageLoadSave.Controls.Add(Me.Label58)
        Me.navPageLoadSave.Controls.Add(Me.txtDocumentFolder)
        Me.navPageLoadSave.Controls.Add(Me.Label59)
        Me.navPageLoadSave.Name = "navPageLoadSave"
        Me.navPageLoadSave.Padding = New System.Windows.Forms.Padding(3)
        Me.navPageLoadSave.Size = New System.Drawing.Size(840, 471)
        Me.navPageLoadSave.Tag = "3"
        '
        'Label70
        '
        Me.Label70.Location = New System.Drawing.Point(80, 331)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(407, 46)
        Me.Label70.TabIndex = 77
        Me.Label70.Text = "Zuletzt geladen:"
        '
        'SimpleButton1
        '
        Me.SimpleButton1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SimpleButton1.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.SimpleButton1.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton1.Location = New System.Drawing.Point(80, 279)
        Me.SimpleButton1.Name = "SimpleButton1"
        Me.SimpleButton1.Size = New System.Drawing.Size(156, 36)
        Me.SimpleButton1.TabIndex = 76
        Me.SimpleButton1.Text = "Konfiguration laden ..."
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveAs.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSaveAs.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSaveAs.ImageOptions.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.Export_32x32
        Me.btnSaveAs.Location = New System.Drawing.Point(80, 125)
        Me.btnSaveAs.Name = "btnSaveAs"
        Me.btnSaveAs.Size = New System.Drawing.Size(156, 36)
        Me.btnSaveAs.TabIndex = 75
        Me.btnSaveAs.Text = "Speichern unter..."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(25, 44)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(102, 13)
        Me.Label11.TabIndex = 74
        Me.Label11.Text = "Speicher unter..."
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.Location = New System.Drawing.Point(25, 205)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(129, 13)
        Me.Label18.TabIndex = 73
        Me.Label18.Text = "Konfiguration laden..."
        '
        'GroupBox12
        '
        Me.GroupBox12.Location = New System.Drawing.Point(25, 22)
        Me.GroupBox12.Name = "GroupBox12"
        Me.GroupBox12.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox12.TabIndex = 71
        Me.GroupBox12.TabStop = False
        '
        'GroupBox15
        '
        Me.GroupBox15.Location = New System.Drawing.Point(25, 22)
        Me.GroupBox15.Name = "GroupBox15"
        Me.GroupBox15.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox15.TabIndex = 72
        Me.GroupBox15.TabStop = False
        '
        'btnSelectPath
        '
        Me.btnSelectPath.Location = New System.Drawing.Point(441, 405)
        Me.btnSelectPath.Name = "btnSelectPath"
        Me.btnSelectPath.Size = New System.Drawing.Size(40, 23)
        Me.btnSelectPath.TabIndex = 70
        Me.btnSelectPath.Text = "..."
        Me.ToolTipController1.SetTitle(Me.btnSelectPath, "Standard-Verzeichnis")
        Me.ToolTipController1.SetToolTip(Me.btnSelectPath, "Wählen Sie hier das Standard-Verzeichnis für die Ablage der Forderungsaufstellung" &
        "en aus!")
        Me.ToolTipController1.SetToolTipIconType(Me.btnSelectPath, DevExpress.Utils.ToolTipIconType.Hand)
        Me.btnSelectPath.UseVisualStyleBackColor = True
        Me.btnSelectPath.Visible = False
        '
        'Label58
        '
        Me.Label58.Location = New System.Drawing.Point(25, 66)
        Me.Label58.Name = "Label58"
        Me.Label58.Size = New System.Drawing.Size(407, 46)
        Me.Label58.TabIndex = 67
        Me.Label58.Text = resources.GetString("Label58.Text")
        '
        'txtDocumentFolder
        '
        Me.txtDocumentFolder.Location = New System.Drawing.Point(80, 407)
        Me.txtDocumentFolder.Name = "txtDocumentFolder"
        Me.txtDocumentFolder.Size = New System.Drawing.Size(367, 21)
        Me.txtDocumentFolder.TabIndex = 69
        Me.ToolTipController1.SetTitle(Me.txtDocumentFolder, "Standard-Verzeichnis")
        Me.ToolTipController1.SetToolTip(Me.txtDocumentFolder, resources.GetString("txtDocumentFolder.ToolTip"))
        Me.ToolTipController1.SetToolTipIconType(Me.txtDocumentFolder, DevExpress.Utils.ToolTipIconType.Hand)
        Me.txtDocumentFolder.Visible = False
        '
        'Label59
        '
        Me.Label59.Location = New System.Drawing.Point(25, 230)
        Me.Label59.Name = "Label59"
        Me.Label59.Size = New System.Drawing.Size(407, 46)
        Me.Label59.TabIndex = 68
        Me.Label59.Text = "Laden Sie hiermit eine Konfiguration."
        '
        'navPageDocuments
        '
        Me.navPageDocuments.Controls.Add(Me.SplitContainerControl3)
        Me.navPageDocuments.Name = "navPageDocuments"
        Me.navPageDocuments.Padding = New System.Windows.Forms.Padding(3)
        Me.navPageDocuments.Size = New System.Drawing.Size(840, 471)
        Me.navPageDocuments.Tag = "2"
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(3, 3)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.SplitContainerControl4)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        '
        'SplitContainerControl3.Panel2
        '
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(834, 465)
        Me.SplitContainerControl3.SplitterPosition = 400
        Me.SplitContainerControl3.TabIndex = 1
        '
        'SplitContainerControl4
        '
        Me.SplitContainerControl4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl4.Horizontal = False
        Me.SplitContainerControl4.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl4.Name = "SplitContainerControl4"
        '
        'SplitContainerControl4.Panel1
        '
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.Label20)
        Me.SplitContainerControl4.Panel1.Controls.Add(Me.Label10)
        Me.SplitContainerControl4.Panel1.Text = "Panel1"
        '
        'SplitContainerControl4.Panel2
        '
        Me.SplitContainerControl4.Panel2.Controls.Add(Me.GridControlDocuments)
        Me.SplitContainerControl4.Panel2.Text = "Panel2"
        Me.SplitContainerControl4.Size = New System.Drawing.Size(834, 400)
        Me.SplitContainerControl4.SplitterPosition = 68
        Me.SplitContainerControl4.TabIndex = 0
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 45)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(507, 13)
        Me.Label20.TabIndex = 1
        Me.Label20.Text = "Wählen Sie hier aus, welche Dokumente zusammen mit der Forderungsaufstellung erst" &
    "ellt werden sollen."
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(14, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(138, 16)
        Me.Label10.TabIndex = 0
        Me.Label10.Text = "Verknüpfte Dokumente"
        '
        'GridControlDocuments
        '
        Me.GridControlDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlDocuments.Location = New System.Drawing.Point(0, 0)
        Me.GridControlDocuments.MainView = Me.GridViewDocuments
        Me.GridControlDocuments.Name = "GridControlDocuments"
        Me.GridControlDocuments.Size = New System.Drawing.Size(834, 322)
        Me.GridControlDocuments.TabIndex = 9
        Me.GridControlDocuments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDocuments})
        '
        'GridViewDocuments
        '
        Me.GridViewDocuments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colCreated, Me.colSelected, Me.colTyp, Me.colDruckenMitPDF, Me.colWiedervorlage, Me.colWVL_shown, Me.colBeschreibung, Me.colMemo, Me.colPdfText, Me.colPath, Me.colDateiname, Me.colFileDateTime, Me.colFileSize, Me.colFileSizeText, Me.colFileHash, Me.colHinzugefügtAm, Me.colHinzugefügtVon})
        Me.GridViewDocuments.GridControl = Me.GridControlDocuments
        Me.GridViewDocuments.Name = "GridViewDocuments"
        Me.GridViewDocuments.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDocuments.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDocuments.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDocuments.OptionsSelection.UseIndicatorForSelection = False
        Me.GridViewDocuments.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewDocuments.OptionsView.ShowIndicator = False
        Me.GridViewDocuments.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.ReadOnly = True
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        '
        'colCreated
        '
        Me.colCreated.FieldName = "Created"
        Me.colCreated.Name = "colCreated"
        Me.colCreated.OptionsColumn.ReadOnly = True
        Me.colCreated.Visible = True
        Me.colCreated.VisibleIndex = 1
        '
        'colSelected
        '
        Me.colSelected.FieldName = "Selected"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Visible = True
        Me.colSelected.VisibleIndex = 2
        '
        'colTyp
        '
        Me.colTyp.FieldName = "Typ"
        Me.colTyp.Name = "colTyp"
        Me.colTyp.Visible = True
        Me.colTyp.VisibleIndex = 3
        '
        'colDruckenMitPDF
        '
        Me.colDruckenMitPDF.FieldName = "DruckenMitPDF"
        Me.colDruckenMitPDF.Name = "colDruckenMitPDF"
        Me.colDruckenMitPDF.Visible = True
        Me.colDruckenMitPDF.VisibleIndex = 4
        '
        'colWiedervorlage
        '
        Me.colWiedervorlage.FieldName = "Wiedervorlage"
        Me.colWiedervorlage.Name = "colWiedervorlage"
        Me.colWiedervorlage.Visible = True
        Me.colWiedervorlage.VisibleIndex = 5
        '
        'colWVL_shown
        '
        Me.colWVL_shown.FieldName = "WVL_shown"
        Me.colWVL_shown.Name = "colWVL_shown"
        Me.colWVL_shown.Visible = True
        Me.colWVL_shown.VisibleIndex = 6
        '
        'colBeschreibung
        '
        Me.colBeschreibung.FieldName = "Beschreibung"
        Me.colBeschreibung.Name = "colBeschreibung"
        Me.colBeschreibung.Visible = True
        Me.colBeschreibung.VisibleIndex = 7
        '
        'colMemo
        '
        Me.colMemo.FieldName = "Memo"
        Me.colMemo.Name = "colMemo"
        Me.colMemo.Visible = True
        Me.colMemo.VisibleIndex = 8
        '
        'colPdfText
        '
        Me.colPdfText.FieldName = "PdfText"
        Me.colPdfText.Name = "colPdfText"
        Me.colPdfText.Visible = True
        Me.colPdfText.VisibleIndex = 9
        '
        'colPath
        '
        Me.colPath.FieldName = "Path"
        Me.colPath.Name = "colPath"
        Me.colPath.Visible = True
        Me.colPath.VisibleIndex = 10
        '
        'colDateiname
        '
        Me.colDateiname.FieldName = "Dateiname"
        Me.colDateiname.Name = "colDateiname"
        Me.colDateiname.OptionsColumn.ReadOnly = True
        Me.colDateiname.Visible = True
        Me.colDateiname.VisibleIndex = 11
        '
        'colFileDateTime
        '
        Me.colFileDateTime.FieldName = "FileDateTime"
        Me.colFileDateTime.Name = "colFileDateTime"
        Me.colFileDateTime.Visible = True
        Me.colFileDateTime.VisibleIndex = 12
        '
        'colFileSize
        '
        Me.colFileSize.FieldName = "FileSize"
        Me.colFileSize.Name = "colFileSize"
        Me.colFileSize.Visible = True
        Me.colFileSize.VisibleIndex = 13
        '
        'colFileSizeText
        '
        Me.colFileSizeText.FieldName = "FileSizeText"
        Me.colFileSizeText.Name = "colFileSizeText"
        Me.colFileSizeText.OptionsColumn.ReadOnly = True
        Me.colFileSizeText.Visible = True
        Me.colFileSizeText.VisibleIndex = 14
        '
        'colFileHash
        '
        Me.colFileHash.FieldName = "FileHash"
        Me.colFileHash.Name = "colFileHash"
        Me.colFileHash.Visible = True
        Me.colFileHash.VisibleIndex = 15
        '
        'colHinzugefügtAm
        '
        Me.colHinzugefügtAm.FieldName = "HinzugefügtAm"
        Me.colHinzugefügtAm.Name = "colHinzugefügtAm"
        Me.colHinzugefügtAm.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtAm.Visible = True
        Me.colHinzugefügtAm.VisibleIndex = 16
        '
        'colHinzugefügtVon
        '
        Me.colHinzugefügtVon.FieldName = "HinzugefügtVon"
        Me.colHinzugefügtVon.Name = "colHinzugefügtVon"
        Me.colHinzugefügtVon.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtVon.Visible = True
        Me.colHinzugefügtVon.VisibleIndex = 17
        '
        'navPageAnwaltsDaten
        '
        Me.navPageAnwaltsDaten.Controls.Add(Me.chkRaBankdaten)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label13)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label12)
        Me.navPageAnwaltsDaten.Controls.Add(Me.GroupBox6)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label16)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label17)
        Me.navPageAnwaltsDaten.Controls.Add(Me.GroupBox7)
        Me.navPageAnwaltsDaten.Controls.Add(Me.GroupBox13)
        Me.navPageAnwaltsDaten.Controls.Add(Me.GroupBox16)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaBank)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label50)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaBIC)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label51)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label52)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label53)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label54)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaIBAN)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label55)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label56)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaEmail)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label57)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label60)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaPlzOrt)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label61)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label62)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaStrasse)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label63)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label64)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaZusatz)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label65)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label66)
        Me.navPageAnwaltsDaten.Controls.Add(Me.txtRaName)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label67)
        Me.navPageAnwaltsDaten.Controls.Add(Me.Label68)
        Me.navPageAnwaltsDaten.Name = "navPageAnwaltsDaten"
        Me.navPageAnwaltsDaten.Padding = New System.Windows.Forms.Padding(3)
        Me.navPageAnwaltsDaten.Size = New System.Drawing.Size(840, 471)
        Me.navPageAnwaltsDaten.Tag = "4"
        '
        'chkRaBankdaten
        '
        Me.chkRaBankdaten.AutoSize = True
        Me.chkRaBankdaten.Location = New System.Drawing.Point(159, 259)
        Me.chkRaBankdaten.Name = "chkRaBankdaten"
        Me.chkRaBankdaten.Size = New System.Drawing.Size(298, 17)
        Me.chkRaBankdaten.TabIndex = 71
        Me.chkRaBankdaten.Text = "Anwalts-Bankdaten in Forderungsaufstellungen einfügen"
        Me.ToolTipController1.SetTitle(Me.chkRaBankdaten, "Anwalts-Bankdaten ")
        Me.ToolTipController1.SetToolTip(Me.chkRaBankdaten, "Stellen Sie hier ein, ob die Bankverbindung des Anwalts standardmäig auf dem Ausd" &
        "ruck der Forderungsaufstellung erscheinen soll. Sie können dies immer auch im Dr" &
        "uckdialog ändern.")
        Me.ToolTipController1.SetToolTipIconType(Me.chkRaBankdaten, DevExpress.Utils.ToolTipIconType.Hand)
        Me.chkRaBankdaten.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(41, 82)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 70
        Me.Label13.Text = "Kanzlei-Adresse"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(41, 261)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(68, 13)
        Me.Label12.TabIndex = 68
        Me.Label12.Text = "Bankdaten"
        '
        'GroupBox6
        '
        Me.GroupBox6.Location = New System.Drawing.Point(37, 63)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(408, 3)
        Me.GroupBox6.TabIndex = 64
        Me.GroupBox6.TabStop = False
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(41, 82)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(97, 13)
        Me.Label16.TabIndex = 69
        Me.Label16.Text = "Kanzlei-Adresse"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label17.Location = New System.Drawing.Point(41, 261)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(68, 13)
        Me.Label17.TabIndex = 67
        Me.Label17.Text = "Bankdaten"
        '
        'GroupBox7
        '
        Me.GroupBox7.Location = New System.Drawing.Point(219, 469)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox7.TabIndex = 63
        Me.GroupBox7.TabStop = False
        '
        'GroupBox13
        '
        Me.GroupBox13.Controls.Add(Me.GroupBox10)
        Me.GroupBox13.Controls.Add(Me.Label49)
        Me.GroupBox13.Controls.Add(Me.Label38)
        Me.GroupBox13.Controls.Add(Me.Label48)
        Me.GroupBox13.Controls.Add(Me.GroupBox9)
        Me.GroupBox13.Controls.Add(Me.Label47)
        Me.GroupBox13.Controls.Add(Me.Label39)
        Me.GroupBox13.Controls.Add(Me.Label46)
        Me.GroupBox13.Controls.Add(Me.Label40)
        Me.GroupBox13.Controls.Add(Me.Label45)
        Me.GroupBox13.Controls.Add(Me.Label41)
        Me.GroupBox13.Controls.Add(Me.Label44)
        Me.GroupBox13.Controls.Add(Me.Label42)
        Me.GroupBox13.Controls.Add(Me.Label43)
        Me.GroupBox13.Location = New System.Drawing.Point(41, 242)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox13.TabIndex = 59
        Me.GroupBox13.TabStop = False
        '
        'GroupBox10
        '
        Me.GroupBox10.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox10.Name = "GroupBox10"
        Me.GroupBox10.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox10.TabIndex = 22
        Me.GroupBox10.TabStop = False
        '
        'Label49
        '
        Me.Label49.AutoSize = True
        Me.Label49.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label49.Location = New System.Drawing.Point(-3, -163)
        Me.Label49.Name = "Label49"
        Me.Label49.Size = New System.Drawing.Size(97, 13)
        Me.Label49.TabIndex = 28
        Me.Label49.Text = "Kanzlei-Adresse"
        '
        'Label38
        '
        Me.Label38.AutoSize = True
        Me.Label38.Location = New System.Drawing.Point(-4, 93)
        Me.Label38.Name = "Label38"
        Me.Label38.Size = New System.Drawing.Size(30, 13)
        Me.Label38.TabIndex = 15
        Me.Label38.Text = "Ban&k"
        '
        'Label48
        '
        Me.Label48.AutoSize = True
        Me.Label48.Location = New System.Drawing.Point(-3, -136)
        Me.Label48.Name = "Label48"
        Me.Label48.Size = New System.Drawing.Size(89, 13)
        Me.Label48.TabIndex = 1
        Me.Label48.Text = "&Name der Kanzlei"
        '
        'GroupBox9
        '
        Me.GroupBox9.Controls.Add(Me.GroupBox11)
        Me.GroupBox9.Location = New System.Drawing.Point(2, 122)
        Me.GroupBox9.Name = "GroupBox9"
        Me.GroupBox9.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox9.TabIndex = 23
        Me.GroupBox9.TabStop = False
        '
        'GroupBox11
        '
        Me.GroupBox11.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox11.TabIndex = 23
        Me.GroupBox11.TabStop = False
        '
        'Label47
        '
        Me.Label47.AutoSize = True
        Me.Label47.Location = New System.Drawing.Point(-3, -110)
        Me.Label47.Name = "Label47"
        Me.Label47.Size = New System.Drawing.Size(39, 13)
        Me.Label47.TabIndex = 3
        Me.Label47.Text = "&Zusatz"
        '
        'Label39
        '
        Me.Label39.AutoSize = True
        Me.Label39.Location = New System.Drawing.Point(-4, 67)
        Me.Label39.Name = "Label39"
        Me.Label39.Size = New System.Drawing.Size(24, 13)
        Me.Label39.TabIndex = 13
        Me.Label39.Text = "&BIC"
        '
        'Label46
        '
        Me.Label46.AutoSize = True
        Me.Label46.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label46.Location = New System.Drawing.Point(-3, 16)
        Me.Label46.Name = "Label46"
        Me.Label46.Size = New System.Drawing.Size(68, 13)
        Me.Label46.TabIndex = 27
        Me.Label46.Text = "Bankdaten"
        '
        'Label40
        '
        Me.Label40.AutoSize = True
        Me.Label40.Location = New System.Drawing.Point(-4, 41)
        Me.Label40.Name = "Label40"
        Me.Label40.Size = New System.Drawing.Size(31, 13)
        Me.Label40.TabIndex = 11
        Me.Label40.Text = "&IBAN"
        '
        'Label45
        '
        Me.Label45.AutoSize = True
        Me.Label45.Location = New System.Drawing.Point(-3, -84)
        Me.Label45.Name = "Label45"
        Me.Label45.Size = New System.Drawing.Size(95, 13)
        Me.Label45.TabIndex = 5
        Me.Label45.Text = "&Strasse + Hausnr."
        '
        'Label41
        '
        Me.Label41.AutoSize = True
        Me.Label41.Location = New System.Drawing.Point(-3, -27)
        Me.Label41.Name = "Label41"
        Me.Label41.Size = New System.Drawing.Size(35, 13)
        Me.Label41.TabIndex = 9
        Me.Label41.Text = "&E-Mail"
        '
        'Label44
        '
        Me.Label44.AutoSize = True
        Me.Label44.Location = New System.Drawing.Point(-3, -58)
        Me.Label44.Name = "Label44"
        Me.Label44.Size = New System.Drawing.Size(54, 13)
        Me.Label44.TabIndex = 7
        Me.Label44.Text = "&PLZ + Ort"
        '
        'Label42
        '
        Me.Label42.Location = New System.Drawing.Point(-4, 157)
        Me.Label42.Name = "Label42"
        Me.Label42.Size = New System.Drawing.Size(407, 46)
        Me.Label42.TabIndex = 17
        Me.Label42.Text = "Legen Sie hier das Standard &Verzeichnis zum Öffnen und Speichern der Forderungsa" &
    "ufstellungen fest. Sie können jederzeit ein anderes Verzeichnis auswählen."
        '
        'Label43
        '
        Me.Label43.AutoSize = True
        Me.Label43.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label43.Location = New System.Drawing.Point(-4, 138)
        Me.Label43.Name = "Label43"
        Me.Label43.Size = New System.Drawing.Size(127, 13)
        Me.Label43.TabIndex = 26
        Me.Label43.Text = "Standard-Verzeichnis"
        '
        'GroupBox16
        '
        Me.GroupBox16.Controls.Add(Me.GroupBox14)
        Me.GroupBox16.Controls.Add(Me.Label37)
        Me.GroupBox16.Controls.Add(Me.Label19)
        Me.GroupBox16.Controls.Add(Me.Label27)
        Me.GroupBox16.Controls.Add(Me.Label36)
        Me.GroupBox16.Controls.Add(Me.Label28)
        Me.GroupBox16.Controls.Add(Me.Label29)
        Me.GroupBox16.Controls.Add(Me.Label35)
        Me.GroupBox16.Controls.Add(Me.Label30)
        Me.GroupBox16.Controls.Add(Me.Label31)
        Me.GroupBox16.Controls.Add(Me.Label32)
        Me.GroupBox16.Controls.Add(Me.Label33)
        Me.GroupBox16.Controls.Add(Me.GroupBox8)
        Me.GroupBox16.Controls.Add(Me.Label34)
        Me.GroupBox16.Location = New System.Drawing.Point(41, 242)
        Me.GroupBox16.Name = "GroupBox16"
        Me.GroupBox16.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox16.TabIndex = 60
        Me.GroupBox16.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox14.TabIndex = 22
        Me.GroupBox14.TabStop = False
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label37.Location = New System.Drawing.Point(-3, -163)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(97, 13)
        Me.Label37.TabIndex = 28
        Me.Label37.Text = "Kanzlei-Adresse"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(-3, -136)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(89, 13)
        Me.Label19.TabIndex = 1
        Me.Label19.Text = "&Name der Kanzlei"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(-3, -110)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(39, 13)
        Me.Label27.TabIndex = 3
        Me.Label27.Text = "&Zusatz"
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label36.Location = New System.Drawing.Point(-3, 16)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(68, 13)
        Me.Label36.TabIndex = 27
        Me.Label36.Text = "Bankdaten"
        '
        'Label28
        '
        Me.Label28.AutoSize = True
        Me.Label28.Location = New System.Drawing.Point(-3, -84)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(95, 13)
        Me.Label28.TabIndex = 5
        Me.Label28.Text = "&Strasse + Hausnr."
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(-3, -58)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(54, 13)
        Me.Label29.TabIndex = 7
        Me.Label29.Text = "&PLZ + Ort"
        '
        'Label35
        '
        Me.Label35.AutoSize = True
        Me.Label35.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label35.Location = New System.Drawing.Point(-4, 138)
        Me.Label35.Name = "Label35"
        Me.Label35.Size = New System.Drawing.Size(127, 13)
        Me.Label35.TabIndex = 26
        Me.Label35.Text = "Standard-Verzeichnis"
        '
        'Label30
        '
        Me.Label30.Location = New System.Drawing.Point(-4, 157)
        Me.Label30.Name = "Label30"
        Me.Label30.Size = New System.Drawing.Size(407, 46)
        Me.Label30.TabIndex = 17
        Me.Label30.Text = "Legen Sie hier das Standard &Verzeichnis zum Öffnen und Speichern der Forderungsa" &
    "ufstellungen fest. Sie können jederzeit ein anderes Verzeichnis auswählen."
        '
        'Label31
        '
        Me.Label31.AutoSize = True
        Me.Label31.Location = New System.Drawing.Point(-3, -27)
        Me.Label31.Name = "Label31"
        Me.Label31.Size = New System.Drawing.Size(35, 13)
        Me.Label31.TabIndex = 9
        Me.Label31.Text = "&E-Mail"
        '
        'Label32
        '
        Me.Label32.AutoSize = True
        Me.Label32.Location = New System.Drawing.Point(-4, 41)
        Me.Label32.Name = "Label32"
        Me.Label32.Size = New System.Drawing.Size(31, 13)
        Me.Label32.TabIndex = 11
        Me.Label32.Text = "&IBAN"
        '
        'Label33
        '
        Me.Label33.AutoSize = True
        Me.Label33.Location = New System.Drawing.Point(-4, 67)
        Me.Label33.Name = "Label33"
        Me.Label33.Size = New System.Drawing.Size(24, 13)
        Me.Label33.TabIndex = 13
        Me.Label33.Text = "&BIC"
        '
        'GroupBox8
        '
        Me.GroupBox8.Location = New System.Drawing.Point(2, 122)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(401, 3)
        Me.GroupBox8.TabIndex = 23
        Me.GroupBox8.TabStop = False
        '
        'Label34
        '
        Me.Label34.AutoSize = True
        Me.Label34.Location = New System.Drawing.Point(-4, 93)
        Me.Label34.Name = "Label34"
        Me.Label34.Size = New System.Drawing.Size(30, 13)
        Me.Label34.TabIndex = 15
        Me.Label34.Text = "Ban&k"
        '
        'txtRaBank
        '
        Me.txtRaBank.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaBank.Location = New System.Drawing.Point(158, 334)
        Me.txtRaBank.MaxLength = 255
        Me.txtRaBank.Name = "txtRaBank"
        Me.txtRaBank.Size = New System.Drawing.Size(283, 21)
        Me.txtRaBank.TabIndex = 54
        Me.ToolTipController1.SetTitle(Me.txtRaBank, "Anwalts-Bankname")
        Me.ToolTipController1.SetToolTip(Me.txtRaBank, resources.GetString("txtRaBank.ToolTip"))
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaBank, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label50
        '
        Me.Label50.AutoSize = True
        Me.Label50.Location = New System.Drawing.Point(41, 338)
        Me.Label50.Name = "Label50"
        Me.Label50.Size = New System.Drawing.Size(30, 13)
        Me.Label50.TabIndex = 53
        Me.Label50.Text = "Ban&k"
        '
        'txtRaBIC
        '
        Me.txtRaBIC.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaBIC.Location = New System.Drawing.Point(158, 308)
        Me.txtRaBIC.MaxLength = 11
        Me.txtRaBIC.Name = "txtRaBIC"
        Me.txtRaBIC.Size = New System.Drawing.Size(283, 21)
        Me.txtRaBIC.TabIndex = 51
        Me.ToolTipController1.SetTitle(Me.txtRaBIC, "Anwalts-BIC")
        Me.ToolTipController1.SetToolTip(Me.txtRaBIC, "Geben Sie hier die BIC des Fremdgeldkontos ein, auf das die Schuldner üblicherwei" &
        "se zahlen sollen. Die Bankdaten können auf der Forderungsaufstellung eingefügt w" &
        "erden, wenn Sie das wünschen. ")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaBIC, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label51
        '
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(41, 312)
        Me.Label51.Name = "Label51"
        Me.Label51.Size = New System.Drawing.Size(24, 13)
        Me.Label51.TabIndex = 49
        Me.Label51.Text = "&BIC"
        '
        'Label52
        '
        Me.Label52.AutoSize = True
        Me.Label52.Location = New System.Drawing.Point(41, 338)
        Me.Label52.Name = "Label52"
        Me.Label52.Size = New System.Drawing.Size(30, 13)
        Me.Label52.TabIndex = 52
        Me.Label52.Text = "Ban&k"
        '
        'Label53
        '
        Me.Label53.AutoSize = True
        Me.Label53.Location = New System.Drawing.Point(41, 312)
        Me.Label53.Name = "Label53"
        Me.Label53.Size = New System.Drawing.Size(24, 13)
        Me.Label53.TabIndex = 50
        Me.Label53.Text = "&BIC"
        '
        'Label54
        '
        Me.Label54.AutoSize = True
        Me.Label54.Location = New System.Drawing.Point(41, 286)
        Me.Label54.Name = "Label54"
        Me.Label54.Size = New System.Drawing.Size(31, 13)
        Me.Label54.TabIndex = 47
        Me.Label54.Text = "&IBAN"
        '
        'txtRaIBAN
        '
        Me.txtRaIBAN.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaIBAN.Location = New System.Drawing.Point(158, 282)
        Me.txtRaIBAN.MaxLength = 27
        Me.txtRaIBAN.Name = "txtRaIBAN"
        Me.txtRaIBAN.Size = New System.Drawing.Size(283, 21)
        Me.txtRaIBAN.TabIndex = 48
        Me.ToolTipController1.SetTitle(Me.txtRaIBAN, "Anwalts-IBAN")
        Me.ToolTipController1.SetToolTip(Me.txtRaIBAN, "Geben Sie hier die IBAN des Fremdgeldkontos ein, auf das die Schuldner üblicherwei" &
        "se zahlen sollen. Die Bankdaten können auf der Forderungsaufstellung eingefügt w" &
        "erden, wenn Sie das wünschen. ")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaIBAN, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label55
        '
        Me.Label55.AutoSize = True
        Me.Label55.Location = New System.Drawing.Point(41, 286)
        Me.Label55.Name = "Label55"
        Me.Label55.Size = New System.Drawing.Size(31, 13)
        Me.Label55.TabIndex = 46
        Me.Label55.Text = "&IBAN"
        '
        'Label56
        '
        Me.Label56.AutoSize = True
        Me.Label56.Location = New System.Drawing.Point(41, 218)
        Me.Label56.Name = "Label56"
        Me.Label56.Size = New System.Drawing.Size(35, 13)
        Me.Label56.TabIndex = 44
        Me.Label56.Text = "&E-Mail"
        '
        'txtRaEmail
        '
        Me.txtRaEmail.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaEmail.Location = New System.Drawing.Point(159, 214)
        Me.txtRaEmail.Name = "txtRaEmail"
        Me.txtRaEmail.Size = New System.Drawing.Size(283, 21)
        Me.txtRaEmail.TabIndex = 45
        Me.ToolTipController1.SetTitle(Me.txtRaEmail, "Ihre Absender E-Mail Adresse")
        Me.ToolTipController1.SetToolTip(Me.txtRaEmail, "Geben Sie hier die E-Mail-Adresse ein, mit der Sie normalerweise E-Mails verschic" &
        "ken.")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaEmail, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label57
        '
        Me.Label57.AutoSize = True
        Me.Label57.Location = New System.Drawing.Point(41, 218)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(35, 13)
        Me.Label57.TabIndex = 43
        Me.Label57.Text = "&E-Mail"
        '
        'Label60
        '
        Me.Label60.AutoSize = True
        Me.Label60.Location = New System.Drawing.Point(41, 187)
        Me.Label60.Name = "Label60"
        Me.Label60.Size = New System.Drawing.Size(54, 13)
        Me.Label60.TabIndex = 41
        Me.Label60.Text = "&PLZ + Ort"
        '
        'txtRaPlzOrt
        '
        Me.txtRaPlzOrt.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaPlzOrt.Location = New System.Drawing.Point(159, 187)
        Me.txtRaPlzOrt.Name = "txtRaPlzOrt"
        Me.txtRaPlzOrt.Size = New System.Drawing.Size(283, 21)
        Me.txtRaPlzOrt.TabIndex = 42
        Me.ToolTipController1.SetTitle(Me.txtRaPlzOrt, "PLZ + Ort")
        Me.ToolTipController1.SetToolTip(Me.txtRaPlzOrt, "Geben Sie hier bitte Postleitzahl und Ort Ihrer Kanzlei an!")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaPlzOrt, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label61
        '
        Me.Label61.AutoSize = True
        Me.Label61.Location = New System.Drawing.Point(41, 187)
        Me.Label61.Name = "Label61"
        Me.Label61.Size = New System.Drawing.Size(54, 13)
        Me.Label61.TabIndex = 40
        Me.Label61.Text = "&PLZ + Ort"
        '
        'Label62
        '
        Me.Label62.AutoSize = True
        Me.Label62.Location = New System.Drawing.Point(41, 161)
        Me.Label62.Name = "Label62"
        Me.Label62.Size = New System.Drawing.Size(95, 13)
        Me.Label62.TabIndex = 37
        Me.Label62.Text = "&Strasse + Hausnr."
        '
        'txtRaStrasse
        '
        Me.txtRaStrasse.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaStrasse.Location = New System.Drawing.Point(159, 161)
        Me.txtRaStrasse.Name = "txtRaStrasse"
        Me.txtRaStrasse.Size = New System.Drawing.Size(283, 21)
        Me.txtRaStrasse.TabIndex = 39
        Me.ToolTipController1.SetTitle(Me.txtRaStrasse, "Strasse + Hausnr.")
        Me.ToolTipController1.SetToolTip(Me.txtRaStrasse, "Geben Sie hier bitte Ihre Straße + Hausnummer ein!")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaStrasse, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label63
        '
        Me.Label63.AutoSize = True
        Me.Label63.Location = New System.Drawing.Point(41, 161)
        Me.Label63.Name = "Label63"
        Me.Label63.Size = New System.Drawing.Size(95, 13)
        Me.Label63.TabIndex = 38
        Me.Label63.Text = "&Strasse + Hausnr."
        '
        'Label64
        '
        Me.Label64.AutoSize = True
        Me.Label64.Location = New System.Drawing.Point(41, 135)
        Me.Label64.Name = "Label64"
        Me.Label64.Size = New System.Drawing.Size(39, 13)
        Me.Label64.TabIndex = 35
        Me.Label64.Text = "&Zusatz"
        '
        'txtRaZusatz
        '
        Me.txtRaZusatz.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaZusatz.Location = New System.Drawing.Point(159, 135)
        Me.txtRaZusatz.Name = "txtRaZusatz"
        Me.txtRaZusatz.Size = New System.Drawing.Size(283, 21)
        Me.txtRaZusatz.TabIndex = 36
        Me.ToolTipController1.SetTitle(Me.txtRaZusatz, "Zusatz")
        Me.ToolTipController1.SetToolTip(Me.txtRaZusatz, "Geben Sie hier Ergänzungen zum Kanzleinamen ein, z.B. ""Fachanwälte für Verkehrsre" &
        "cht"" oder ""Rechtsanwälte und Steuerberater"" oder ""Partnerschaftsgesellschaft m" &
        "bB""")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaZusatz, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label65
        '
        Me.Label65.AutoSize = True
        Me.Label65.Location = New System.Drawing.Point(41, 135)
        Me.Label65.Name = "Label65"
        Me.Label65.Size = New System.Drawing.Size(39, 13)
        Me.Label65.TabIndex = 34
        Me.Label65.Text = "&Zusatz"
        '
        'Label66
        '
        Me.Label66.AutoSize = True
        Me.Label66.Location = New System.Drawing.Point(41, 109)
        Me.Label66.Name = "Label66"
        Me.Label66.Size = New System.Drawing.Size(89, 13)
        Me.Label66.TabIndex = 31
        Me.Label66.Text = "&Name der Kanzlei"
        '
        'txtRaName
        '
        Me.txtRaName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtRaName.Location = New System.Drawing.Point(159, 109)
        Me.txtRaName.Name = "txtRaName"
        Me.txtRaName.Size = New System.Drawing.Size(283, 21)
        Me.txtRaName.TabIndex = 33
        Me.ToolTipController1.SetTitle(Me.txtRaName, "Name der Kanzlei")
        Me.ToolTipController1.SetToolTip(Me.txtRaName, "Geben Sie hier den Namen Ihrer Kanzlei ein, z.B. ""Müller, Meyer & Partner""")
        Me.ToolTipController1.SetToolTipIconType(Me.txtRaName, DevExpress.Utils.ToolTipIconType.None)
        '
        'Label67
        '
        Me.Label67.AutoSize = True
        Me.Label67.Location = New System.Drawing.Point(41, 109)
        Me.Label67.Name = "Label67"
        Me.Label67.Size = New System.Drawing.Size(89, 13)
        Me.Label67.TabIndex = 32
        Me.Label67.Text = "&Name der Kanzlei"
        '
        'Label68
        '
        Me.Label68.Location = New System.Drawing.Point(34, 28)
        Me.Label68.Name = "Label68"
        Me.Label68.Size = New System.Drawing.Size(410, 33)
        Me.Label68.TabIndex = 30
        Me.Label68.Text = "Stellen Sie hier Ihre Kanzlei-Angaben für den Ausdruck der Forderungsaufstellung u" &
    "nd für die Daten des Standard-Gläubigers (Button 'Wir sind Gläubiger') ein!"
        '
        'navPageSonstiges
        '
        Me.navPageSonstiges.Controls.Add(Me.chkRemoveLink)
        Me.navPageSonstiges.Name = "navPageSonstiges"
        Me.navPageSonstiges.Padding = New System.Windows.Forms.Padding(3)
        Me.navPageSonstiges.Size = New System.Drawing.Size(840, 471)
        Me.navPageSonstiges.Tag = "5"
        '
        'chkRemoveLink
        '
        Me.chkRemoveLink.AutoSize = True
        Me.chkRemoveLink.Location = New System.Drawing.Point(579, 447)
        Me.chkRemoveLink.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRemoveLink.Name = "chkRemoveLink"
        Me.chkRemoveLink.Size = New System.Drawing.Size(250, 17)
        Me.chkRemoveLink.TabIndex = 73
        Me.chkRemoveLink.Text = "Link entfernen (produktseite.example)"
        Me.chkRemoveLink.UseVisualStyleBackColor = True
        Me.chkRemoveLink.Visible = False
        '
        'lblError
        '
        Me.lblError.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblError.Appearance.Options.UseForeColor = True
        Me.lblError.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblError.Location = New System.Drawing.Point(20, 2)
        Me.lblError.Margin = New System.Windows.Forms.Padding(2)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(434, 32)
        Me.lblError.TabIndex = 7
        '
        'btnApply
        '
        Me.btnApply.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnApply.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnApply.ImageOptions.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.saveandnew_16x16
        Me.btnApply.Location = New System.Drawing.Point(589, 1)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(121, 36)
        Me.btnApply.TabIndex = 5
        Me.btnApply.Text = "Übernehmen"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageOptions.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.Cancel_16x16
        Me.btnCancel.Location = New System.Drawing.Point(716, 1)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(121, 36)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "Abbrechen"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.ImageOptions.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.defaultprinter_32x32
        Me.btnOK.Location = New System.Drawing.Point(462, 1)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(121, 36)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "Drucken"
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement1, Me.AccordionControlElement2})
        Me.AccordionControl1.Location = New System.Drawing.Point(0, 31)
        Me.AccordionControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Hide
        Me.AccordionControl1.Size = New System.Drawing.Size(173, 522)
        Me.AccordionControl1.TabIndex = 1
        '
        'AccordionControlElement1
        '
        Me.AccordionControlElement1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.accPrintOptions, Me.accLogo, Me.accDocuments, Me.accLoadSave, Me.AccordionControlElement3})
        Me.AccordionControlElement1.Expanded = True
        Me.AccordionControlElement1.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement1.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement1.Name = "AccordionControlElement1"
        Me.AccordionControlElement1.Text = "Drucken"
        '
        'accPrintOptions
        '
        Me.accPrintOptions.ImageOptions.Image = CType(resources.GetObject("accPrintOptions.ImageOptions.Image"), System.Drawing.Image)
        Me.accPrintOptions.Name = "accPrintOptions"
        Me.accPrintOptions.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.accPrintOptions.Tag = 0
        Me.accPrintOptions.Text = "Ausgabe-Optionen"
        '
        'accLogo
        '
        Me.accLogo.ImageOptions.Image = CType(resources.GetObject("accLogo.ImageOptions.Image"), System.Drawing.Image)
        Me.accLogo.Name = "accLogo"
        Me.accLogo.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.accLogo.Tag = 1
        Me.accLogo.Text = "Logo und Schriftarten"
        '
        'accDocuments
        '
        Me.accDocuments.ImageOptions.Image = CType(resources.GetObject("accDocuments.ImageOptions.Image"), System.Drawing.Image)
        Me.accDocuments.Name = "accDocuments"
        Me.accDocuments.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.accDocuments.Tag = 2
        Me.accDocuments.Text = "Dokumente"
        '
        'accLoadSave
        '
        Me.accLoadSave.ImageOptions.Image = CType(resources.GetObject("accLoadSave.ImageOptions.Image"), System.Drawing.Image)
        Me.accLoadSave.Name = "accLoadSave"
        Me.accLoadSave.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.accLoadSave.Tag = 3
        Me.accLoadSave.Text = "Laden / Speichern"
        '
        'AccordionControlElement3
        '
        Me.AccordionControlElement3.ImageOptions.Image = CType(resources.GetObject("AccordionControlElement3.ImageOptions.Image"), System.Drawing.Image)
        Me.AccordionControlElement3.Name = "AccordionControlElement3"
        Me.AccordionControlElement3.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.AccordionControlElement3.Text = "Sonstiges"
        Me.AccordionControlElement3.Visible = False
        '
        'AccordionControlElement2
        '
        Me.AccordionControlElement2.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.accAnwalt})
        Me.AccordionControlElement2.Expanded = True
        Me.AccordionControlElement2.HeaderTemplate.AddRange(New DevExpress.XtraBars.Navigation.HeaderElementInfo() {New DevExpress.XtraBars.Navigation.HeaderElementInfo(DevExpress.XtraBars.Navigation.HeaderElementType.HeaderControl), New DevExpress.XtraBars.Navigation.HeaderElementInfo(DevExpress.XtraBars.Navigation.HeaderElementType.Image), New DevExpress.XtraBars.Navigation.HeaderElementInfo(DevExpress.XtraBars.Navigation.HeaderElementType.Text), New DevExpress.XtraBars.Navigation.HeaderElementInfo(DevExpress.XtraBars.Navigation.HeaderElementType.ContextButtons, DevExpress.XtraBars.Navigation.HeaderElementAlignment.Right)})
        Me.AccordionControlElement2.Name = "AccordionControlElement2"
        Me.AccordionControlElement2.Text = "Konfiguration"
        '
        'accAnwalt
        '
        Me.accAnwalt.ImageOptions.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.Anwalt
        Me.accAnwalt.Name = "accAnwalt"
        Me.accAnwalt.Style = DevExpress.XtraBars.Navigation.ElementStyle.Item
        Me.accAnwalt.Tag = 4
        Me.accAnwalt.Text = "Anwaltsdaten"
        '
        'FluentDesignFormControl1
        '
        Me.FluentDesignFormControl1.FluentDesignForm = Me
        Me.FluentDesignFormControl1.Location = New System.Drawing.Point(0, 0)
        Me.FluentDesignFormControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormControl1.Name = "FluentDesignFormControl1"
        Me.FluentDesignFormControl1.Size = New System.Drawing.Size(1013, 31)
        Me.FluentDesignFormControl1.TabIndex = 2
        Me.FluentDesignFormControl1.TabStop = False
        '
        'DocumentLinkBindingSource
        '
        Me.DocumentLinkBindingSource.DataSource = GetType(Global.GARDALOR.EVVONEX.DocServer.DocumentLink)
        '
        'dxPrintPrepare
        '
        Me.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Appearance.Options.UseBackColor = True
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1013, 553)
        Me.ControlContainer = Me.FluentDesignFormContainer1
        Me.Controls.Add(Me.FluentDesignFormContainer1)
        Me.Controls.Add(Me.AccordionControl1)
        Me.Controls.Add(Me.FluentDesignFormControl1)
        Me.FluentDesignFormControl = Me.FluentDesignFormControl1
        Me.IconOptions.Icon = CType(resources.GetObject("dxPrintPrepare.IconOptions.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "dxPrintPrepare"
        Me.NavigationControl = Me.AccordionControl1
        Me.Text = "Forderungsaufstellung drucken (erstellen)"
        Me.FluentDesignFormContainer1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.NavigationFrame1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.NavigationFrame1.ResumeLayout(False)
        Me.navPageLogo.ResumeLayout(False)
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.numHoehe, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numBreite, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAbstandVertikal, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numAbstandHorizontal, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPagePrintOptions.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel1.ResumeLayout(False)
        Me.SplitContainerControl2.Panel1.PerformLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpOrientation.ResumeLayout(False)
        Me.grpOrientation.PerformLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpNeueZinsen.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.navPageLoadSave.ResumeLayout(False)
        Me.navPageLoadSave.PerformLayout()
        Me.navPageDocuments.ResumeLayout(False)
        CType(Me.SplitContainerControl3.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl3.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl3.ResumeLayout(False)
        CType(Me.SplitContainerControl4.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.Panel1.ResumeLayout(False)
        Me.SplitContainerControl4.Panel1.PerformLayout()
        CType(Me.SplitContainerControl4.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl4.ResumeLayout(False)
        CType(Me.GridControlDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.navPageAnwaltsDaten.ResumeLayout(False)
        Me.navPageAnwaltsDaten.PerformLayout()
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox9.ResumeLayout(False)
        Me.GroupBox16.ResumeLayout(False)
        Me.GroupBox16.PerformLayout()
        Me.navPageSonstiges.ResumeLayout(False)
        Me.navPageSonstiges.PerformLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
