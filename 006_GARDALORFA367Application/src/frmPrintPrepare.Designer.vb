<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmPrintPrepare
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmPrintPrepare))
        Me.Label1 = New System.Windows.Forms.Label()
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
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.radZinsAbsolut = New System.Windows.Forms.RadioButton()
        Me.radZinsUEB = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.LinkAnwaltsdaten = New System.Windows.Forms.LinkLabel()
        Me.chkIBAN_RA = New System.Windows.Forms.CheckBox()
        Me.chkIBAN_Glaeubiger = New System.Windows.Forms.CheckBox()
        Me.grpNeueZinsen = New System.Windows.Forms.GroupBox()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.radNeueZinsenEinfach = New System.Windows.Forms.RadioButton()
        Me.radNeueZinsenAusfuehrlich = New System.Windows.Forms.RadioButton()
        Me.grpOrientation = New System.Windows.Forms.GroupBox()
        Me.PictureEdit1 = New DevExpress.XtraEditors.PictureEdit()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.radHochformat = New System.Windows.Forms.RadioButton()
        Me.radQuerformat = New System.Windows.Forms.RadioButton()
        Me.TabPane1 = New DevExpress.XtraBars.Navigation.TabPane()
        Me.TabNavPageDrucken = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.SplitContainerControl2 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.ToggleSwitch1 = New DevExpress.XtraEditors.ToggleSwitch()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.chkStand = New System.Windows.Forms.CheckBox()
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
        Me.TabNavPageOptionen = New DevExpress.XtraBars.Navigation.TabNavigationPage()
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
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.chkRemoveLink = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabNavPageDocuments = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.SplitContainerControl3 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.SplitContainerControl4 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.GridControlDocuments = New DevExpress.XtraGrid.GridControl()
        Me.DocumentLinkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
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
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.lblError = New DevExpress.XtraEditors.LabelControl()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.grpNeueZinsen.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.grpOrientation.SuspendLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPane1.SuspendLayout()
        Me.TabNavPageDrucken.SuspendLayout()
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl2.Panel2.SuspendLayout()
        Me.SplitContainerControl2.SuspendLayout()
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.TabNavPageOptionen.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.numHoehe, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numBreite, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAbstandVertikal, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numAbstandHorizontal, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabNavPageDocuments.SuspendLayout()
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
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel1.SuspendLayout()
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.Panel2.SuspendLayout()
        Me.SplitContainerControl1.SuspendLayout()
        Me.SuspendLayout()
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
        Me.GroupBox2.Size = New System.Drawing.Size(339, 172)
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
        Me.Label69.TabIndex = 13
        Me.Label69.Text = "Titel: ""Forderungsaufstellung nach § 367 BGB *"""
        '
        'txtTitel
        '
        Me.txtTitel.Location = New System.Drawing.Point(22, 134)
        Me.txtTitel.Name = "txtTitel"
        Me.txtTitel.Size = New System.Drawing.Size(311, 21)
        Me.txtTitel.TabIndex = 12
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
        'btnOK
        '
        Me.btnOK.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.print_48
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(579, 5)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnOK.Size = New System.Drawing.Size(126, 32)
        Me.btnOK.TabIndex = 3
        Me.btnOK.Text = "  OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.block_24
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(707, 5)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Padding = New System.Windows.Forms.Padding(8, 0, 0, 0)
        Me.btnCancel.Size = New System.Drawing.Size(126, 32)
        Me.btnCancel.TabIndex = 4
        Me.btnCancel.Text = "   Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox3.Controls.Add(Me.Panel1)
        Me.GroupBox3.Location = New System.Drawing.Point(15, 294)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(339, 90)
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
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'LinkAnwaltsdaten
        '
        Me.LinkAnwaltsdaten.AutoSize = True
        Me.LinkAnwaltsdaten.Location = New System.Drawing.Point(300, 199)
        Me.LinkAnwaltsdaten.Name = "LinkAnwaltsdaten"
        Me.LinkAnwaltsdaten.Size = New System.Drawing.Size(147, 13)
        Me.LinkAnwaltsdaten.TabIndex = 11
        Me.LinkAnwaltsdaten.TabStop = True
        Me.LinkAnwaltsdaten.Text = "-> Anwaltsdaten (IBAN, BIC)"
        Me.ToolTipController1.SetTitle(Me.LinkAnwaltsdaten, "Kontoverbindung")
        Me.ToolTip1.SetToolTip(Me.LinkAnwaltsdaten, "Bearbeiten Sie hier die Kontoverbindung des Anwalts")
        Me.LinkAnwaltsdaten.Visible = False
        '
        'chkIBAN_RA
        '
        Me.chkIBAN_RA.AutoSize = True
        Me.chkIBAN_RA.Checked = True
        Me.chkIBAN_RA.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkIBAN_RA.Location = New System.Drawing.Point(15, 197)
        Me.chkIBAN_RA.Name = "chkIBAN_RA"
        Me.chkIBAN_RA.Size = New System.Drawing.Size(116, 17)
        Me.chkIBAN_RA.TabIndex = 10
        Me.chkIBAN_RA.Text = "Mein Konto"
        Me.ToolTipController1.SetToolTip(Me.chkIBAN_RA, "Ihre eigene Kontoverbindung erscheint auf dem Dokument. Ist zusätzlich 'Konto des" &
        " Gläubigers' gesetzt und beim Gläubiger ein Konto erfasst, hat dessen Konto Vorr" &
        "ang. Diese Auswahl wird als neue Voreinstellung gemerkt und gilt auch für die ne" &
        "xten Ausdrucke.")
        Me.chkIBAN_RA.UseVisualStyleBackColor = True
        '
        'chkIBAN_Glaeubiger
        '
        Me.chkIBAN_Glaeubiger.AutoSize = True
        Me.chkIBAN_Glaeubiger.Location = New System.Drawing.Point(15, 217)
        Me.chkIBAN_Glaeubiger.Name = "chkIBAN_Glaeubiger"
        Me.chkIBAN_Glaeubiger.Size = New System.Drawing.Size(128, 17)
        Me.chkIBAN_Glaeubiger.TabIndex = 13
        Me.chkIBAN_Glaeubiger.Text = "Konto des Gläubigers"
        Me.ToolTipController1.SetToolTip(Me.chkIBAN_Glaeubiger, "Hat der Gläubiger eine IBAN hinterlegt, erscheint sein Konto auf dem Dokument - a" &
        "uch dann, wenn 'Mein Konto' gesetzt ist. Hat er keine, greift Ihr eigenes Konto," &
        " sofern 'Mein Konto' gesetzt ist. Diese Auswahl wird als neue Voreinstellung gem" &
        "erkt und gilt auch für die nächsten Ausdrucke.")
        Me.chkIBAN_Glaeubiger.UseVisualStyleBackColor = True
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
        Me.radNeueZinsenEinfach.Location = New System.Drawing.Point(15, 31)
        Me.radNeueZinsenEinfach.Name = "radNeueZinsenEinfach"
        Me.radNeueZinsenEinfach.Size = New System.Drawing.Size(442, 17)
        Me.radNeueZinsenEinfach.TabIndex = 1
        Me.radNeueZinsenEinfach.Text = "Einfach: Neue Zinsen, Forderungen u. Kosten NICHT in Verrechnungsspalten eintragen"
        Me.radNeueZinsenEinfach.UseVisualStyleBackColor = True
        '
        'radNeueZinsenAusfuehrlich
        '
        Me.radNeueZinsenAusfuehrlich.AutoSize = True
        Me.radNeueZinsenAusfuehrlich.Checked = True
        Me.radNeueZinsenAusfuehrlich.Location = New System.Drawing.Point(15, 7)
        Me.radNeueZinsenAusfuehrlich.Name = "radNeueZinsenAusfuehrlich"
        Me.radNeueZinsenAusfuehrlich.Size = New System.Drawing.Size(429, 17)
        Me.radNeueZinsenAusfuehrlich.TabIndex = 0
        Me.radNeueZinsenAusfuehrlich.TabStop = True
        Me.radNeueZinsenAusfuehrlich.Text = "Ausführlich: Neue Zinsen, Forderungen u. Kosten in Verrechnungsspalten eintragen " &
    ""
        Me.radNeueZinsenAusfuehrlich.UseVisualStyleBackColor = True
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
        Me.PictureEdit1.EditValue = CType(resources.GetObject("PictureEdit1.EditValue"), Object)
        Me.PictureEdit1.Location = New System.Drawing.Point(227, 15)
        Me.PictureEdit1.Name = "PictureEdit1"
        Me.PictureEdit1.Properties.ShowCameraMenuItem = DevExpress.XtraEditors.Controls.CameraMenuItemVisibility.[Auto]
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
        'TabPane1
        '
        Me.TabPane1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.TabPane1.Appearance.Options.UseBackColor = True
        Me.TabPane1.AppearanceButton.Hovered.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPane1.AppearanceButton.Hovered.Options.UseFont = True
        Me.TabPane1.AppearanceButton.Normal.Font = New System.Drawing.Font("Tahoma", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPane1.AppearanceButton.Normal.Options.UseBackColor = True
        Me.TabPane1.AppearanceButton.Normal.Options.UseFont = True
        Me.TabPane1.AppearanceButton.Pressed.BackColor = System.Drawing.Color.Green
        Me.TabPane1.AppearanceButton.Pressed.Font = New System.Drawing.Font("Tahoma", 12.0!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TabPane1.AppearanceButton.Pressed.Options.UseBackColor = True
        Me.TabPane1.AppearanceButton.Pressed.Options.UseFont = True
        Me.TabPane1.Controls.Add(Me.TabNavPageDrucken)
        Me.TabPane1.Controls.Add(Me.TabNavPageOptionen)
        Me.TabPane1.Controls.Add(Me.TabNavPageDocuments)
        Me.TabPane1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPane1.Location = New System.Drawing.Point(0, 0)
        Me.TabPane1.Margin = New System.Windows.Forms.Padding(2)
        Me.TabPane1.Name = "TabPane1"
        Me.TabPane1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.TabNavPageDrucken, Me.TabNavPageOptionen, Me.TabNavPageDocuments})
        Me.TabPane1.RegularSize = New System.Drawing.Size(846, 517)
        Me.TabPane1.SelectedPage = Me.TabNavPageDrucken
        Me.TabPane1.Size = New System.Drawing.Size(846, 512)
        Me.TabPane1.TabIndex = 8
        Me.TabPane1.Text = "TabPane1"
        '
        'TabNavPageDrucken
        '
        Me.TabNavPageDrucken.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.TabNavPageDrucken.Appearance.Options.UseBackColor = True
        Me.TabNavPageDrucken.Caption = "Drucken (PDF/Word)"
        Me.TabNavPageDrucken.Controls.Add(Me.SplitContainerControl2)
        Me.TabNavPageDrucken.Margin = New System.Windows.Forms.Padding(2)
        Me.TabNavPageDrucken.Name = "TabNavPageDrucken"
        Me.TabNavPageDrucken.Size = New System.Drawing.Size(846, 479)
        '
        'SplitContainerControl2
        '
        Me.SplitContainerControl2.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl2.Appearance.Options.UseBackColor = True
        Me.SplitContainerControl2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl2.Horizontal = False
        Me.SplitContainerControl2.IsSplitterFixed = True
        Me.SplitContainerControl2.Location = New System.Drawing.Point(0, 0)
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
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grpOrientation)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.grpNeueZinsen)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox3)
        Me.SplitContainerControl2.Panel2.Controls.Add(Me.GroupBox2)
        Me.SplitContainerControl2.Panel2.Text = "Panel2"
        Me.SplitContainerControl2.ShowSplitGlyph = DevExpress.Utils.DefaultBoolean.[False]
        Me.SplitContainerControl2.Size = New System.Drawing.Size(846, 479)
        Me.SplitContainerControl2.SplitterPosition = 90
        Me.SplitContainerControl2.TabIndex = 8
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
        Me.ToggleSwitch1.ToolTip = "Schalten Sie hier um zwischen den Einstellungen für eine Forderungsaufstellung un" &
    "d einem Zahlungsplan"
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.Transparent
        Me.GroupBox1.Controls.Add(Me.chkIBAN_Glaeubiger)
        Me.GroupBox1.Controls.Add(Me.chkStand)
        Me.GroupBox1.Controls.Add(Me.LinkAnwaltsdaten)
        Me.GroupBox1.Controls.Add(Me.chkIBAN_RA)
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
        Me.GroupBox1.Location = New System.Drawing.Point(375, 108)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(458, 296)
        Me.GroupBox1.TabIndex = 8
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
        Me.txtWeitererText.Location = New System.Drawing.Point(41, 264)
        Me.txtWeitererText.Name = "txtWeitererText"
        Me.txtWeitererText.Size = New System.Drawing.Size(407, 21)
        Me.txtWeitererText.TabIndex = 7
        '
        'chkWeitererText
        '
        Me.chkWeitererText.AutoSize = True
        Me.chkWeitererText.Checked = True
        Me.chkWeitererText.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkWeitererText.Location = New System.Drawing.Point(15, 242)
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
        'TabNavPageOptionen
        '
        Me.TabNavPageOptionen.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.TabNavPageOptionen.Appearance.Options.UseBackColor = True
        Me.TabNavPageOptionen.Caption = "Logo / Schriftarten"
        Me.TabNavPageOptionen.Controls.Add(Me.TableLayoutPanel1)
        Me.TabNavPageOptionen.Controls.Add(Me.Label19)
        Me.TabNavPageOptionen.Controls.Add(Me.Label18)
        Me.TabNavPageOptionen.Controls.Add(Me.Label17)
        Me.TabNavPageOptionen.Controls.Add(Me.Label16)
        Me.TabNavPageOptionen.Controls.Add(Me.chkRemoveLink)
        Me.TabNavPageOptionen.Controls.Add(Me.Label11)
        Me.TabNavPageOptionen.Controls.Add(Me.Label12)
        Me.TabNavPageOptionen.Controls.Add(Me.Label13)
        Me.TabNavPageOptionen.Margin = New System.Windows.Forms.Padding(2)
        Me.TabNavPageOptionen.Name = "TabNavPageOptionen"
        Me.TabNavPageOptionen.Size = New System.Drawing.Size(846, 484)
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
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(2, 2)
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
        Me.TableLayoutPanel1.TabIndex = 35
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
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Location = New System.Drawing.Point(1356, 234)
        Me.Label19.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(79, 13)
        Me.Label19.TabIndex = 33
        Me.Label19.Text = "Tabellen-Zellen"
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(2258, 714)
        Me.Label18.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(47, 13)
        Me.Label18.TabIndex = 30
        Me.Label18.Text = "Tabellen"
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(1350, 68)
        Me.Label17.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 28
        Me.Label17.Text = "Überschriften"
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label16.Location = New System.Drawing.Point(1323, 24)
        Me.Label16.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(75, 17)
        Me.Label16.TabIndex = 26
        Me.Label16.Text = "Schriftarten"
        '
        'chkRemoveLink
        '
        Me.chkRemoveLink.AutoSize = True
        Me.chkRemoveLink.Location = New System.Drawing.Point(4589, 149)
        Me.chkRemoveLink.Margin = New System.Windows.Forms.Padding(2)
        Me.chkRemoveLink.Name = "chkRemoveLink"
        Me.chkRemoveLink.Size = New System.Drawing.Size(250, 17)
        Me.chkRemoveLink.TabIndex = 23
        Me.chkRemoveLink.Text = "Link entfernen (produktseite.example)"
        Me.chkRemoveLink.UseVisualStyleBackColor = True
        Me.chkRemoveLink.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(1395, 672)
        Me.Label11.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 13)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Höhe"
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(1395, 570)
        Me.Label12.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(35, 13)
        Me.Label12.TabIndex = 18
        Me.Label12.Text = "Breite"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Calibri", 10.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.Location = New System.Drawing.Point(1323, 461)
        Me.Label13.Margin = New System.Windows.Forms.Padding(2, 0, 2, 0)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(161, 17)
        Me.Label13.TabIndex = 16
        Me.Label13.Text = "Größe skalieren/begrenzen"
        '
        'TabNavPageDocuments
        '
        Me.TabNavPageDocuments.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.TabNavPageDocuments.Appearance.Options.UseBackColor = True
        Me.TabNavPageDocuments.Caption = "Dokumente / Anhänge"
        Me.TabNavPageDocuments.Controls.Add(Me.SplitContainerControl3)
        Me.TabNavPageDocuments.Name = "TabNavPageDocuments"
        Me.TabNavPageDocuments.PageVisible = False
        Me.TabNavPageDocuments.Size = New System.Drawing.Size(846, 517)
        '
        'SplitContainerControl3
        '
        Me.SplitContainerControl3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl3.Horizontal = False
        Me.SplitContainerControl3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl3.Name = "SplitContainerControl3"
        '
        'SplitContainerControl3.Panel1
        '
        Me.SplitContainerControl3.Panel1.Controls.Add(Me.SplitContainerControl4)
        Me.SplitContainerControl3.Panel1.Text = "Panel1"
        Me.SplitContainerControl3.Panel2.Text = "Panel2"
        Me.SplitContainerControl3.Size = New System.Drawing.Size(846, 517)
        Me.SplitContainerControl3.SplitterPosition = 400
        Me.SplitContainerControl3.TabIndex = 0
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
        Me.SplitContainerControl4.Size = New System.Drawing.Size(846, 400)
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
        Me.GridControlDocuments.DataSource = Me.DocumentLinkBindingSource
        Me.GridControlDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlDocuments.Location = New System.Drawing.Point(0, 0)
        Me.GridControlDocuments.MainView = Me.GridViewDocuments
        Me.GridControlDocuments.Name = "GridControlDocuments"
        Me.GridControlDocuments.Size = New System.Drawing.Size(846, 322)
        Me.GridControlDocuments.TabIndex = 9
        Me.GridControlDocuments.ToolTipController = Me.ToolTipController1
        Me.GridControlDocuments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDocuments})
        '
        'DocumentLinkBindingSource
        '
        Me.DocumentLinkBindingSource.DataSource = GetType(Global.GARDALOR.EVVONEX.DocServer.DocumentLink)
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
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.SplitContainerControl1.Appearance.Options.UseBackColor = True
        Me.SplitContainerControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerControl1.FixedPanel = DevExpress.XtraEditors.SplitFixedPanel.Panel2
        Me.SplitContainerControl1.Horizontal = False
        Me.SplitContainerControl1.IsSplitterFixed = True
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TabPane1)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.lblError)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnOK)
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(846, 567)
        Me.SplitContainerControl1.SplitterPosition = 45
        Me.SplitContainerControl1.TabIndex = 8
        '
        'lblError
        '
        Me.lblError.Appearance.ForeColor = System.Drawing.Color.Red
        Me.lblError.Appearance.Options.UseForeColor = True
        Me.lblError.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblError.Location = New System.Drawing.Point(17, 5)
        Me.lblError.Margin = New System.Windows.Forms.Padding(2)
        Me.lblError.Name = "lblError"
        Me.lblError.Size = New System.Drawing.Size(553, 32)
        Me.lblError.TabIndex = 6
        '
        'frmPrintPrepare
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(846, 567)
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmPrintPrepare"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Forderungsaufstellung drucken"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.grpNeueZinsen.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.grpOrientation.ResumeLayout(False)
        Me.grpOrientation.PerformLayout()
        CType(Me.PictureEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPane1.ResumeLayout(False)
        Me.TabNavPageDrucken.ResumeLayout(False)
        CType(Me.SplitContainerControl2.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel1.ResumeLayout(False)
        Me.SplitContainerControl2.Panel1.PerformLayout()
        CType(Me.SplitContainerControl2.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl2.ResumeLayout(False)
        CType(Me.ToggleSwitch1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.TabNavPageOptionen.ResumeLayout(False)
        Me.TabNavPageOptionen.PerformLayout()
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
        Me.TabNavPageDocuments.ResumeLayout(False)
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
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SplitContainerControl1.Panel1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel1.ResumeLayout(False)
        CType(Me.SplitContainerControl1.Panel2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

    Private components As System.ComponentModel.IContainer
    Friend WithEvents Label69 As System.Windows.Forms.Label
    Friend WithEvents txtTitel As System.Windows.Forms.TextBox
    Friend WithEvents LinkAnwaltsdaten As System.Windows.Forms.LinkLabel
    Friend WithEvents chkIBAN_RA As System.Windows.Forms.CheckBox
    Friend WithEvents chkIBAN_Glaeubiger As System.Windows.Forms.CheckBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents chkStand As System.Windows.Forms.CheckBox
    Friend WithEvents txtZusatztext As System.Windows.Forms.TextBox
    Friend WithEvents chkZusatztext As System.Windows.Forms.CheckBox
    Friend WithEvents txtWeitererText As System.Windows.Forms.TextBox
    Friend WithEvents chkWeitererText As System.Windows.Forms.CheckBox
    Friend WithEvents chkZuZahlenderBetrag As System.Windows.Forms.CheckBox
    Friend WithEvents chkDelayedPayment As System.Windows.Forms.CheckBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents chkSums As System.Windows.Forms.CheckBox
    Friend WithEvents dtpInterestDay As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkInterestUntilToday As System.Windows.Forms.CheckBox
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents lblBeispielTabelle As System.Windows.Forms.Label
    Friend WithEvents lblBeispielUeberschrift As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents cboFontHeader As System.Windows.Forms.ComboBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboFontTable As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents TabNavPageDocuments As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents SplitContainerControl3 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents SplitContainerControl4 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents GridControlDocuments As DevExpress.XtraGrid.GridControl
    Friend WithEvents DocumentLinkBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents GridViewDocuments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTyp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDruckenMitPDF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWiedervorlage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWVL_shown As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBeschreibung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPdfText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateiname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSize As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSizeText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileHash As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtAm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtVon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents lblError As DevExpress.XtraEditors.LabelControl
End Class
