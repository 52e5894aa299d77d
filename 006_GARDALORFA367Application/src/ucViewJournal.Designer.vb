Partial Class ucViewJournal
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich. Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucViewJournal))
        Me.PanelZusammenFassung = New System.Windows.Forms.Panel()
        Me.picGetilgt = New System.Windows.Forms.PictureBox()
        Me.lblGetilgt = New System.Windows.Forms.Label()
        Me.txtTituliert = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtZinsen = New System.Windows.Forms.TextBox()
        Me.txtKosten = New System.Windows.Forms.TextBox()
        Me.txtForderungen = New System.Windows.Forms.TextBox()
        Me.txtZahlungen = New System.Windows.Forms.TextBox()
        Me.txtUeberzahlung = New System.Windows.Forms.TextBox()
        Me.txtRestSchuld = New System.Windows.Forms.TextBox()
        Me.txtLetzteBuchung = New System.Windows.Forms.TextBox()
        Me.txtErsteBuchung = New System.Windows.Forms.TextBox()
        Me.Label24 = New System.Windows.Forms.Label()
        Me.Label26 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.lblUeberzahlung = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblVollstaendigeTilgung = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DataGridView367 = New System.Windows.Forms.DataGridView()
        Me.CMenuStripJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuStripJournalEditPosting = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuBuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuBuchungDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpaltenbreitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblHfInfo = New System.Windows.Forms.Label()
        Me.PanelHfInfo = New System.Windows.Forms.Panel()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnZahlung = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.btnForderung = New DevExpress.XtraEditors.SimpleButton()
        Me.btnKosten = New DevExpress.XtraEditors.SimpleButton()
        Me.SimpleButton4 = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZahlungHF = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAnwaltGerichtKosten = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEdit = New DevExpress.XtraEditors.SimpleButton()
        Me.lblJournal = New System.Windows.Forms.Label()
        Me.lblButtonInfo = New DevExpress.XtraEditors.LabelControl()
        Me.btnAddDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRemoveDocument = New DevExpress.XtraEditors.SimpleButton()
        Me.PanelZusammenFassung.SuspendLayout()
        CType(Me.picGetilgt, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridView367, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuStripJournal.SuspendLayout()
        Me.PanelHfInfo.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelZusammenFassung
        '
        Me.PanelZusammenFassung.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.PanelZusammenFassung.Controls.Add(Me.picGetilgt)
        Me.PanelZusammenFassung.Controls.Add(Me.lblGetilgt)
        Me.PanelZusammenFassung.Controls.Add(Me.txtTituliert)
        Me.PanelZusammenFassung.Controls.Add(Me.Label1)
        Me.PanelZusammenFassung.Controls.Add(Me.txtZinsen)
        Me.PanelZusammenFassung.Controls.Add(Me.txtKosten)
        Me.PanelZusammenFassung.Controls.Add(Me.txtForderungen)
        Me.PanelZusammenFassung.Controls.Add(Me.txtZahlungen)
        Me.PanelZusammenFassung.Controls.Add(Me.txtUeberzahlung)
        Me.PanelZusammenFassung.Controls.Add(Me.txtRestSchuld)
        Me.PanelZusammenFassung.Controls.Add(Me.txtLetzteBuchung)
        Me.PanelZusammenFassung.Controls.Add(Me.txtErsteBuchung)
        Me.PanelZusammenFassung.Controls.Add(Me.Label24)
        Me.PanelZusammenFassung.Controls.Add(Me.Label26)
        Me.PanelZusammenFassung.Controls.Add(Me.Label22)
        Me.PanelZusammenFassung.Controls.Add(Me.Label20)
        Me.PanelZusammenFassung.Controls.Add(Me.lblUeberzahlung)
        Me.PanelZusammenFassung.Controls.Add(Me.Label11)
        Me.PanelZusammenFassung.Controls.Add(Me.lblVollstaendigeTilgung)
        Me.PanelZusammenFassung.Controls.Add(Me.Label13)
        Me.PanelZusammenFassung.Controls.Add(Me.Label9)
        Me.PanelZusammenFassung.Controls.Add(Me.Label5)
        Me.PanelZusammenFassung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelZusammenFassung.Location = New System.Drawing.Point(0, 316)
        Me.PanelZusammenFassung.Name = "PanelZusammenFassung"
        Me.PanelZusammenFassung.Size = New System.Drawing.Size(1161, 54)
        Me.PanelZusammenFassung.TabIndex = 13
        '
        'picGetilgt
        '
        Me.picGetilgt.Location = New System.Drawing.Point(231, 29)
        Me.picGetilgt.Name = "picGetilgt"
        Me.picGetilgt.Size = New System.Drawing.Size(117, 20)
        Me.picGetilgt.TabIndex = 35
        Me.picGetilgt.TabStop = False
        Me.ToolTipController1.SetTitle(Me.picGetilgt, "Anteil Zahlungen")
        Me.ToolTipController1.SetToolTip(Me.picGetilgt, "Anteil der Zahlungen an der Gesamtforderung inklusive Zinsen.")
        Me.picGetilgt.Visible = False
        '
        'lblGetilgt
        '
        Me.lblGetilgt.AutoSize = True
        Me.lblGetilgt.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblGetilgt.Location = New System.Drawing.Point(160, 32)
        Me.lblGetilgt.Name = "lblGetilgt"
        Me.lblGetilgt.Size = New System.Drawing.Size(42, 13)
        Me.lblGetilgt.TabIndex = 34
        Me.lblGetilgt.Text = "Bezahlt"
        Me.lblGetilgt.Visible = False
        '
        'txtTituliert
        '
        Me.txtTituliert.Location = New System.Drawing.Point(859, 29)
        Me.txtTituliert.Name = "txtTituliert"
        Me.txtTituliert.ReadOnly = True
        Me.txtTituliert.Size = New System.Drawing.Size(117, 20)
        Me.txtTituliert.TabIndex = 33
        Me.txtTituliert.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtTituliert, "Titulierte Zinsen")
        Me.ToolTipController1.SetToolTip(Me.txtTituliert, "Hier sehen Sie den Anteil der titulierten Zinsen.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(786, 33)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 13)
        Me.Label1.TabIndex = 32
        Me.Label1.Text = "davon tituliert"
        '
        'txtZinsen
        '
        Me.txtZinsen.Location = New System.Drawing.Point(667, 29)
        Me.txtZinsen.Name = "txtZinsen"
        Me.txtZinsen.ReadOnly = True
        Me.txtZinsen.Size = New System.Drawing.Size(116, 20)
        Me.txtZinsen.TabIndex = 31
        Me.txtZinsen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtZinsen, "Summe Zinsen")
        Me.ToolTipController1.SetToolTip(Me.txtZinsen, "Hier sehen Sie die Summe aller insgesamt angefallenen Zinsen, inklusive der titul" &
        "ierten Zinsen.")
        '
        'txtKosten
        '
        Me.txtKosten.Location = New System.Drawing.Point(667, 6)
        Me.txtKosten.Name = "txtKosten"
        Me.txtKosten.ReadOnly = True
        Me.txtKosten.Size = New System.Drawing.Size(116, 20)
        Me.txtKosten.TabIndex = 30
        Me.txtKosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtKosten, "Summe Kosten")
        Me.ToolTipController1.SetToolTip(Me.txtKosten, "Hier sehen Sie die Summe der entstandenen Kosten, verzinsliche und unverzinslich" &
        "e, ohne Zinsen.")
        '
        'txtForderungen
        '
        Me.txtForderungen.Location = New System.Drawing.Point(458, 29)
        Me.txtForderungen.Name = "txtForderungen"
        Me.txtForderungen.ReadOnly = True
        Me.txtForderungen.Size = New System.Drawing.Size(119, 20)
        Me.txtForderungen.TabIndex = 29
        Me.txtForderungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtForderungen, "Summe Forderungen")
        Me.ToolTipController1.SetToolTip(Me.txtForderungen, "Hier sehen Sie die Summe der Forderungen (ohne Kosten oder Zinsen).")
        '
        'txtZahlungen
        '
        Me.txtZahlungen.Location = New System.Drawing.Point(458, 6)
        Me.txtZahlungen.Name = "txtZahlungen"
        Me.txtZahlungen.ReadOnly = True
        Me.txtZahlungen.Size = New System.Drawing.Size(119, 20)
        Me.txtZahlungen.TabIndex = 28
        Me.txtZahlungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtZahlungen, "Summe Zahlungen")
        Me.ToolTipController1.SetToolTip(Me.txtZahlungen, "Hier sehen Sie die Summe aller verbuchten Zahlungen")
        '
        'txtUeberzahlung
        '
        Me.txtUeberzahlung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtUeberzahlung.ForeColor = System.Drawing.Color.Red
        Me.txtUeberzahlung.Location = New System.Drawing.Point(231, 29)
        Me.txtUeberzahlung.Name = "txtUeberzahlung"
        Me.txtUeberzahlung.ReadOnly = True
        Me.txtUeberzahlung.Size = New System.Drawing.Size(117, 20)
        Me.txtUeberzahlung.TabIndex = 27
        Me.txtUeberzahlung.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtUeberzahlung, "Überzahlung")
        Me.ToolTipController1.SetToolTip(Me.txtUeberzahlung, "Wenn eine Überzahlung stattgefunden hat, dann sehen Sie hier den Betrag.")
        Me.txtUeberzahlung.Visible = False
        '
        'txtRestSchuld
        '
        Me.txtRestSchuld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRestSchuld.Location = New System.Drawing.Point(231, 6)
        Me.txtRestSchuld.Name = "txtRestSchuld"
        Me.txtRestSchuld.ReadOnly = True
        Me.txtRestSchuld.Size = New System.Drawing.Size(117, 20)
        Me.txtRestSchuld.TabIndex = 26
        Me.txtRestSchuld.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTipController1.SetTitle(Me.txtRestSchuld, "Restschuld")
        Me.ToolTipController1.SetToolTip(Me.txtRestSchuld, "Die Restschuld gibt den aktuell insgesamt noch geschuldeten Betrag inklusive aller" &
        " Zinsen, Zahlungen, etc. an.")
        '
        'txtLetzteBuchung
        '
        Me.txtLetzteBuchung.Location = New System.Drawing.Point(84, 29)
        Me.txtLetzteBuchung.Name = "txtLetzteBuchung"
        Me.txtLetzteBuchung.ReadOnly = True
        Me.txtLetzteBuchung.Size = New System.Drawing.Size(68, 20)
        Me.txtLetzteBuchung.TabIndex = 25
        Me.txtLetzteBuchung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipController1.SetTitle(Me.txtLetzteBuchung, "Datum der letzten Buchung")
        Me.ToolTipController1.SetToolTip(Me.txtLetzteBuchung, "hier sehen Sie das Datum der LETZTEN Buchung der Forderungsaufstellung.")
        '
        'txtErsteBuchung
        '
        Me.txtErsteBuchung.Location = New System.Drawing.Point(84, 6)
        Me.txtErsteBuchung.Name = "txtErsteBuchung"
        Me.txtErsteBuchung.ReadOnly = True
        Me.txtErsteBuchung.Size = New System.Drawing.Size(68, 20)
        Me.txtErsteBuchung.TabIndex = 24
        Me.txtErsteBuchung.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ToolTipController1.SetTitle(Me.txtErsteBuchung, "Datum der ersten Buchung")
        Me.ToolTipController1.SetToolTip(Me.txtErsteBuchung, "hier sehen Sie das Datum der ersten Buchung der Forderungsaufstellung.")
        '
        'Label24
        '
        Me.Label24.AutoSize = True
        Me.Label24.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label24.Location = New System.Drawing.Point(585, 33)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(77, 13)
        Me.Label24.TabIndex = 22
        Me.Label24.Text = "Summe Zinsen"
        '
        'Label26
        '
        Me.Label26.AutoSize = True
        Me.Label26.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label26.Location = New System.Drawing.Point(585, 10)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(78, 13)
        Me.Label26.TabIndex = 20
        Me.Label26.Text = "Summe Kosten"
        '
        'Label22
        '
        Me.Label22.AutoSize = True
        Me.Label22.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label22.Location = New System.Drawing.Point(355, 33)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(105, 13)
        Me.Label22.TabIndex = 18
        Me.Label22.Text = "Summe Forderungen"
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(3, 33)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(78, 13)
        Me.Label20.TabIndex = 17
        Me.Label20.Text = "letzte Buchung"
        '
        'lblUeberzahlung
        '
        Me.lblUeberzahlung.AutoSize = True
        Me.lblUeberzahlung.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblUeberzahlung.Location = New System.Drawing.Point(160, 33)
        Me.lblUeberzahlung.Name = "lblUeberzahlung"
        Me.lblUeberzahlung.Size = New System.Drawing.Size(67, 13)
        Me.lblUeberzahlung.TabIndex = 16
        Me.lblUeberzahlung.Text = "Überzahlung"
        Me.lblUeberzahlung.Visible = False
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(160, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(60, 13)
        Me.Label11.TabIndex = 15
        Me.Label11.Text = "Restschuld"
        '
        'lblVollstaendigeTilgung
        '
        Me.lblVollstaendigeTilgung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVollstaendigeTilgung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVollstaendigeTilgung.Location = New System.Drawing.Point(1080, 2)
        Me.lblVollstaendigeTilgung.Name = "lblVollstaendigeTilgung"
        Me.lblVollstaendigeTilgung.Size = New System.Drawing.Size(77, 23)
        Me.lblVollstaendigeTilgung.TabIndex = 11
        Me.lblVollstaendigeTilgung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVollstaendigeTilgung.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.ForeColor = System.Drawing.Color.Black
        Me.Label13.Location = New System.Drawing.Point(923, 6)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(151, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "vollst. Tilgung voraussichtl. am"
        Me.Label13.Visible = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(355, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(96, 13)
        Me.Label9.TabIndex = 8
        Me.Label9.Text = "Summe Zahlungen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(3, 10)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(76, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "erste Buchung"
        '
        'DataGridView367
        '
        Me.DataGridView367.AllowDrop = True
        Me.DataGridView367.AllowUserToAddRows = False
        Me.DataGridView367.AllowUserToDeleteRows = False
        Me.DataGridView367.AllowUserToResizeRows = False
        Me.DataGridView367.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.DataGridView367.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.DataGridView367.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView367.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(161, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView367.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView367.ColumnHeadersHeight = 32
        Me.DataGridView367.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.DataGridView367.ContextMenuStrip = Me.CMenuStripJournal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView367.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView367.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView367.GridColor = System.Drawing.Color.Gainsboro
        Me.DataGridView367.Location = New System.Drawing.Point(0, 39)
        Me.DataGridView367.MultiSelect = False
        Me.DataGridView367.Name = "DataGridView367"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView367.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView367.RowHeadersVisible = False
        Me.DataGridView367.RowHeadersWidth = 62
        Me.DataGridView367.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView367.Size = New System.Drawing.Size(1161, 272)
        Me.DataGridView367.TabIndex = 12
        Me.ToolTipController1.SetTitle(Me.DataGridView367, "Journal")
        Me.ToolTipController1.SetToolTip(Me.DataGridView367, "Um eine Buchung zu bearbeiten machen Sie einen Doppelklick darauf. Um eine neue B" &
        "uchung zu erfassen, wählen Sie im Menü Buchung -> neue Buchung oder: Rechte Mau" &
        "staste ""neue Buchung"".")
        '
        'CMenuStripJournal
        '
        Me.CMenuStripJournal.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMenuStripJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuchungToolStripMenuItem, Me.CMenuNeueBuchungAnlegenToolStripMenuItem, Me.CMenuStripJournalEditPosting, Me.CMenuBuchungLöschenToolStripMenuItem, Me.CMenuBuchungDuplizierenToolStripMenuItem, Me.ToolStripMenuItem1, Me.DokumenteToolStripMenuItem, Me.ListeDerVerknüpftenDokumenteToolStripMenuItem, Me.ToolStripMenuItem3, Me.SpaltenbreitenToolStripMenuItem, Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem, Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem, Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem, Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem, Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem, Me.ToolStripMenuItem2, Me.InfoToolStripMenuItem})
        Me.CMenuStripJournal.Name = "CMenuStripJournal"
        Me.CMenuStripJournal.Size = New System.Drawing.Size(390, 442)
        '
        'BuchungToolStripMenuItem
        '
        Me.BuchungToolStripMenuItem.Enabled = False
        Me.BuchungToolStripMenuItem.Name = "BuchungToolStripMenuItem"
        Me.BuchungToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.BuchungToolStripMenuItem.Text = "Buchung:"
        '
        'CMenuNeueBuchungAnlegenToolStripMenuItem
        '
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Image = My.Resources.Resources.plus_16
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Name = "CMenuNeueBuchungAnlegenToolStripMenuItem"
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Text = "Neue Buchung anlegen"
        '
        'CMenuStripJournalEditPosting
        '
        Me.CMenuStripJournalEditPosting.Image = My.Resources.Resources.edit_16x16
        Me.CMenuStripJournalEditPosting.Name = "CMenuStripJournalEditPosting"
        Me.CMenuStripJournalEditPosting.Size = New System.Drawing.Size(389, 30)
        Me.CMenuStripJournalEditPosting.Text = "Buchung bearbeiten"
        '
        'CMenuBuchungLöschenToolStripMenuItem
        '
        Me.CMenuBuchungLöschenToolStripMenuItem.Image = My.Resources.Resources.Clear_16x16
        Me.CMenuBuchungLöschenToolStripMenuItem.Name = "CMenuBuchungLöschenToolStripMenuItem"
        Me.CMenuBuchungLöschenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuBuchungLöschenToolStripMenuItem.Text = "Buchung löschen"
        '
        'CMenuBuchungDuplizierenToolStripMenuItem
        '
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Image = My.Resources.Resources.Copy_16x16
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Name = "CMenuBuchungDuplizierenToolStripMenuItem"
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Text = "Buchung duplizieren"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(386, 6)
        '
        'DokumenteToolStripMenuItem
        '
        Me.DokumenteToolStripMenuItem.Enabled = False
        Me.DokumenteToolStripMenuItem.Name = "DokumenteToolStripMenuItem"
        Me.DokumenteToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.DokumenteToolStripMenuItem.Text = "Dokumente:"
        '
        'ListeDerVerknüpftenDokumenteToolStripMenuItem
        '
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem})
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Name = "ListeDerVerknüpftenDokumenteToolStripMenuItem"
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Text = "Liste der verknüpften Dokumente"
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.EntfernenToolStripMenuItem})
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EntryToolStripMenuItem.Text = "<Entry>"
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = My.Resources.Resources.Open2_16x16
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'EntfernenToolStripMenuItem
        '
        Me.EntfernenToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.EntfernenToolStripMenuItem.Name = "EntfernenToolStripMenuItem"
        Me.EntfernenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.EntfernenToolStripMenuItem.Text = "Entfernen"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(386, 6)
        '
        'SpaltenbreitenToolStripMenuItem
        '
        Me.SpaltenbreitenToolStripMenuItem.Enabled = False
        Me.SpaltenbreitenToolStripMenuItem.Name = "SpaltenbreitenToolStripMenuItem"
        Me.SpaltenbreitenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreitenToolStripMenuItem.Text = "Spaltenbreiten:"
        '
        'SpaltenbreitenAutomatischAnpassenToolStripMenuItem
        '
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.CheckOnClick = True
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Name = "SpaltenbreitenAutomatischAnpassenToolStripMenuItem"
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Text = "Spaltenbreiten automatisch anpassen"
        '
        'SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem
        '
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.CheckOnClick = True
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Name = "SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem"
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Text = "Spaltenbreiten automatisch anpassen (inkl. Überschriften )"
        '
        'StandardSpaltenbreitenWiederherstellenToolStripMenuItem
        '
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Image = My.Resources.Resources.Refresh_16x16
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Name = "StandardSpaltenbreitenWiederherstellenToolStripMenuItem"
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Text = "Standard-Spaltenbreiten wiederherstellen"
        '
        'GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem
        '
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Name = "GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem"
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Text = "Gespeicherte Spaltenbreiten wiederherstellen"
        '
        'AktuelleSpaltenbreitenSpeichernToolStripMenuItem
        '
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Image = My.Resources.Resources.floppyDisc
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Name = "AktuelleSpaltenbreitenSpeichernToolStripMenuItem"
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Text = "Aktuelle Spaltenbreiten speichern"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(386, 6)
        Me.ToolStripMenuItem2.Visible = False
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.InfoToolStripMenuItem.Text = "Info"
        Me.InfoToolStripMenuItem.Visible = False
        '
        'lblHfInfo
        '
        Me.lblHfInfo.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblHfInfo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHfInfo.Location = New System.Drawing.Point(0, 0)
        Me.lblHfInfo.Name = "lblHfInfo"
        Me.lblHfInfo.Size = New System.Drawing.Size(1161, 171)
        Me.lblHfInfo.TabIndex = 14
        Me.lblHfInfo.Text = resources.GetString("lblHfInfo.Text")
        Me.lblHfInfo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelHfInfo
        '
        Me.PanelHfInfo.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.PanelHfInfo.Controls.Add(Me.lblHfInfo)
        Me.PanelHfInfo.Controls.Add(Me.btnNew)
        Me.PanelHfInfo.Location = New System.Drawing.Point(0, 39)
        Me.PanelHfInfo.Name = "PanelHfInfo"
        Me.PanelHfInfo.Size = New System.Drawing.Size(1161, 277)
        Me.PanelHfInfo.TabIndex = 15
        '
        'btnNew
        '
        Me.btnNew.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.btnNew.ForeColor = System.Drawing.Color.Navy
        Me.btnNew.Image = My.Resources.Resources.plus_16
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(441, 174)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(278, 27)
        Me.btnNew.TabIndex = 17
        Me.btnNew.Text = "Hauptforderung als &neue Buchung anlegen"
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnZahlung
        '
        Me.btnZahlung.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnZahlung.ImageOptions.Image = My.Resources.Resources.Currency_32x32
        Me.btnZahlung.Location = New System.Drawing.Point(114, 3)
        Me.btnZahlung.Name = "btnZahlung"
        Me.btnZahlung.Size = New System.Drawing.Size(96, 33)
        Me.btnZahlung.TabIndex = 16
        Me.btnZahlung.Text = "Zahlung"
        Me.btnZahlung.ToolTip = "Klicken Sie hier, um eine neue Zahlung zu erfassen. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dies können Sie auch über das Menü Buchungen - neue Buchung - Za" &
            "hlung " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "bzw. STRG + Umschalttaste + Z  (wie Zahlung) erledigen."
        Me.btnZahlung.ToolTipController = Me.ToolTipController1
        Me.btnZahlung.ToolTipTitle = "Neue Zahlung erfassen"
        '
        'ToolTipController1
        '
        Me.ToolTipController1.AutoPopDelay = 12000
        Me.ToolTipController1.KeepWhileHovered = True
        '
        'btnForderung
        '
        Me.btnForderung.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnForderung.ImageOptions.Image = CType(resources.GetObject("btnForderung.ImageOptions.Image"), System.Drawing.Image)
        Me.btnForderung.Location = New System.Drawing.Point(341, 3)
        Me.btnForderung.Name = "btnForderung"
        Me.btnForderung.Size = New System.Drawing.Size(113, 33)
        Me.btnForderung.TabIndex = 17
        Me.btnForderung.Text = "Forderung"
        Me.btnForderung.ToolTip = resources.GetString("btnForderung.ToolTip")
        Me.btnForderung.ToolTipController = Me.ToolTipController1
        Me.btnForderung.ToolTipTitle = "Neue Forderung oder Teilforderung erfassen"
        '
        'btnKosten
        '
        Me.btnKosten.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnKosten.ImageOptions.Image = CType(resources.GetObject("btnKosten.ImageOptions.Image"), System.Drawing.Image)
        Me.btnKosten.Location = New System.Drawing.Point(625, 3)
        Me.btnKosten.Name = "btnKosten"
        Me.btnKosten.Size = New System.Drawing.Size(102, 33)
        Me.btnKosten.TabIndex = 18
        Me.btnKosten.Text = "Kosten"
        Me.btnKosten.ToolTip = "Erfassen Sie hiermit unverzinsliche Kosten. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Dies können Sie auch über das Menü Buchun" &
            "gen - neue Buchung - Kosten " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(oder eine spezielle Kostenposition) bzw. STRG + Umschalttaste + N erreichen."
        Me.btnKosten.ToolTipController = Me.ToolTipController1
        Me.btnKosten.ToolTipTitle = "Neue Kostenposition erfassen"
        '
        'SimpleButton4
        '
        Me.SimpleButton4.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.SimpleButton4.ImageOptions.Image = CType(resources.GetObject("SimpleButton4.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton4.Location = New System.Drawing.Point(729, 3)
        Me.SimpleButton4.Name = "SimpleButton4"
        Me.SimpleButton4.Size = New System.Drawing.Size(125, 33)
        Me.SimpleButton4.TabIndex = 19
        Me.SimpleButton4.Text = "festg. Kosten"
        Me.SimpleButton4.ToolTip = resources.GetString("SimpleButton4.ToolTip")
        Me.SimpleButton4.ToolTipController = Me.ToolTipController1
        Me.SimpleButton4.ToolTipTitle = "Neue festgesetzte Kosten erfassen"
        '
        'btnZahlungHF
        '
        Me.btnZahlungHF.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnZahlungHF.ImageOptions.Image = My.Resources.Resources.Currency_32x32
        Me.btnZahlungHF.Location = New System.Drawing.Point(212, 3)
        Me.btnZahlungHF.Name = "btnZahlungHF"
        Me.btnZahlungHF.Size = New System.Drawing.Size(127, 33)
        Me.btnZahlungHF.TabIndex = 20
        Me.btnZahlungHF.Text = "Zahlung auf HF"
        Me.btnZahlungHF.ToolTip = resources.GetString("btnZahlungHF.ToolTip")
        Me.btnZahlungHF.ToolTipController = Me.ToolTipController1
        Me.btnZahlungHF.ToolTipTitle = "Neue Zahlung auf Hauptforderung erfassen"
        '
        'btnAnwaltGerichtKosten
        '
        Me.btnAnwaltGerichtKosten.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnAnwaltGerichtKosten.ImageOptions.Image = CType(resources.GetObject("btnAnwaltGerichtKosten.ImageOptions.Image"), System.Drawing.Image)
        Me.btnAnwaltGerichtKosten.Location = New System.Drawing.Point(456, 3)
        Me.btnAnwaltGerichtKosten.Name = "btnAnwaltGerichtKosten"
        Me.btnAnwaltGerichtKosten.Size = New System.Drawing.Size(167, 33)
        Me.btnAnwaltGerichtKosten.TabIndex = 21
        Me.btnAnwaltGerichtKosten.Text = "Anwalts- u. Ger.-kosten"
        Me.btnAnwaltGerichtKosten.ToolTip = resources.GetString("btnAnwaltGerichtKosten.ToolTip")
        Me.btnAnwaltGerichtKosten.ToolTipController = Me.ToolTipController1
        Me.btnAnwaltGerichtKosten.ToolTipTitle = "Anwalts- und Gerichtskosten"
        '
        'btnEdit
        '
        Me.btnEdit.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnEdit.ImageOptions.Image = CType(resources.GetObject("btnEdit.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEdit.Location = New System.Drawing.Point(4, 3)
        Me.btnEdit.Name = "btnEdit"
        Me.btnEdit.Size = New System.Drawing.Size(108, 33)
        Me.btnEdit.TabIndex = 22
        Me.btnEdit.Text = "Bearbeiten"
        Me.btnEdit.ToolTip = "Klicken Sie hier, um die aktuelle Buchungzu bearbeiten. " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Sie können dies aber auch einfach per" &
            " Doppelklick in der Liste tun oder mit STRG + B."
        Me.btnEdit.ToolTipController = Me.ToolTipController1
        Me.btnEdit.ToolTipTitle = "Buchung bearbeiten"
        '
        'lblJournal
        '
        Me.lblJournal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblJournal.AutoSize = True
        Me.lblJournal.Font = New System.Drawing.Font("Calibri", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJournal.ForeColor = System.Drawing.Color.Gray
        Me.lblJournal.Location = New System.Drawing.Point(499, 163)
        Me.lblJournal.Name = "lblJournal"
        Me.lblJournal.Size = New System.Drawing.Size(162, 45)
        Me.lblJournal.TabIndex = 18
        Me.lblJournal.Text = "JOURNAL"
        '
        'lblButtonInfo
        '
        Me.lblButtonInfo.Appearance.Options.UseTextOptions = True
        Me.lblButtonInfo.Appearance.TextOptions.VAlignment = DevExpress.Utils.VertAlignment.Top
        Me.lblButtonInfo.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblButtonInfo.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.None
        Me.lblButtonInfo.Location = New System.Drawing.Point(876, 6)
        Me.lblButtonInfo.Name = "lblButtonInfo"
        Me.lblButtonInfo.Size = New System.Drawing.Size(281, 27)
        Me.lblButtonInfo.TabIndex = 23
        Me.lblButtonInfo.Text = "Weitere Buchungs-Typen finden Sie unter dem Menüpunkt Buchungen - Neue Buchung..."
        '
        'btnAddDocument
        '
        Me.btnAddDocument.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnAddDocument.ImageOptions.Image = My.Resources.Resources.fill_32x32
        Me.btnAddDocument.Location = New System.Drawing.Point(858, 3)
        Me.btnAddDocument.Name = "btnAddDocument"
        Me.btnAddDocument.Size = New System.Drawing.Size(125, 33)
        Me.btnAddDocument.TabIndex = 24
        Me.btnAddDocument.Text = "Dokument hinzu"
        Me.btnAddDocument.ToolTip = "Fügen Sie hiermit das oben ausgewählte Dokument dieser Buchung hinzu."
        Me.btnAddDocument.ToolTipController = Me.ToolTipController1
        Me.btnAddDocument.ToolTipIconType = DevExpress.Utils.ToolTipIconType.None
        Me.btnAddDocument.ToolTipTitle = "Dokument der Buchung hinzufügen"
        Me.btnAddDocument.Visible = False
        '
        'btnRemoveDocument
        '
        Me.btnRemoveDocument.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnRemoveDocument.ImageOptions.Image = My.Resources.Resources.removegroupfooter_32x32
        Me.btnRemoveDocument.Location = New System.Drawing.Point(985, 3)
        Me.btnRemoveDocument.Name = "btnRemoveDocument"
        Me.btnRemoveDocument.Size = New System.Drawing.Size(125, 33)
        Me.btnRemoveDocument.TabIndex = 25
        Me.btnRemoveDocument.Text = "Dokumente entf."
        Me.btnRemoveDocument.ToolTip = "Entfernen Sie hiermit alle zugeordneten Dokumente aus der aktuellen Buchung. Die " &
    "Dokumente bleiben trotzdem in der Liste der verknüpften Dokumente, können dort a" &
    "ber zusätrzlich entfernt werden."
        Me.btnRemoveDocument.ToolTipController = Me.ToolTipController1
        Me.btnRemoveDocument.ToolTipTitle = "Dokumente aus Buchung entfernen "
        Me.btnRemoveDocument.Visible = False
        '
        'ucViewJournal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Controls.Add(Me.PanelZusammenFassung)
        Me.Controls.Add(Me.DataGridView367)
        Me.Controls.Add(Me.PanelHfInfo)
        Me.Controls.Add(Me.lblButtonInfo)
        Me.Controls.Add(Me.btnRemoveDocument)
        Me.Controls.Add(Me.btnAddDocument)
        Me.Controls.Add(Me.btnEdit)
        Me.Controls.Add(Me.SimpleButton4)
        Me.Controls.Add(Me.btnKosten)
        Me.Controls.Add(Me.btnForderung)
        Me.Controls.Add(Me.btnZahlung)
        Me.Controls.Add(Me.btnZahlungHF)
        Me.Controls.Add(Me.btnAnwaltGerichtKosten)
        Me.Controls.Add(Me.lblJournal)
        Me.MinimumSize = New System.Drawing.Size(780, 80)
        Me.Name = "ucViewJournal"
        Me.Size = New System.Drawing.Size(1161, 370)
        Me.PanelZusammenFassung.ResumeLayout(False)
        Me.PanelZusammenFassung.PerformLayout()
        CType(Me.picGetilgt, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridView367, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuStripJournal.ResumeLayout(False)
        Me.PanelHfInfo.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
