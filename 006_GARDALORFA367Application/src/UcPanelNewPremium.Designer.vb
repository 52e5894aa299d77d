Partial Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(UcPanelNewPremium))
        Me.btnOpen = New System.Windows.Forms.Button()
        Me.cmsFM = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.DateiImExplorerAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.ArchivierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleMarkiertenInsArchivVerschiebenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ArchiveAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.VorliegendeForderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenVorliegendeForderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorliegendeZahlungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenVorliegendeZahlungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZahlungenImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerknüpfteDokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DokumentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.PerEMailSendenAnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GläubigerSendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SchuldnerSendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MahnschreibenErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.DruckenPDFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenPDFHochToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenWordToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MarkierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TechnischeInformationenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpaltenbreitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtAToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtBToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtCToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtDToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtEToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtFToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.StandardAnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltenbreitenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtAToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtEToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnsichtFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnNew = New System.Windows.Forms.Button()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.cmsCache = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ListeNeuAufbauenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnReload = New System.Windows.Forms.Button()
        Me.cmsFolders = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Folder_MRU9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnderesStammverzeichnisAuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuellenImportOrdnerÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuellesArchivÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListeAktualisierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeNeuAufbauenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.btnZahlungenImport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOpenArchiveFolder = New DevExpress.XtraEditors.SimpleButton()
        Me.btnAcceptSuggestedDebits = New DevExpress.XtraEditors.SimpleButton()
        Me.btnMahnschreiben = New DevExpress.XtraEditors.SimpleButton()
        Me.cmsMahnschreiben = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MahnschreibenErstellenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.VorlagenVerzeichnisÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorlageÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Schreiben1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.btnPDF = New DevExpress.XtraEditors.SimpleButton()
        Me.btnExcel = New DevExpress.XtraEditors.SimpleButton()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.radVorliegendeForderungen = New System.Windows.Forms.RadioButton()
        Me.lblFolder = New System.Windows.Forms.Label()
        Me.radVorliegendeZahlungen = New System.Windows.Forms.RadioButton()
        Me.radNurOffene = New System.Windows.Forms.RadioButton()
        Me.btnSearch = New System.Windows.Forms.Button()
        Me.radAlle = New System.Windows.Forms.RadioButton()
        Me.txtSearch = New System.Windows.Forms.TextBox()
        Me.SeparatorControl1 = New DevExpress.XtraEditors.SeparatorControl()
        Me.PanelFMListe = New System.Windows.Forms.Panel()
        Me.btnDisplayRefreshList = New DevExpress.XtraEditors.SimpleButton()
        Me.progressFMListe = New System.Windows.Forms.ProgressBar()
        Me.btnDisplayCalculate = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainer3 = New System.Windows.Forms.SplitContainer()
        Me.cmsPanels = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SummenpanelAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideosAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainer2 = New System.Windows.Forms.SplitContainer()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.picCloseSums = New System.Windows.Forms.PictureBox()
        Me.lblOpen = New System.Windows.Forms.Label()
        Me.txtSummeVorliegendeForderungen = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtSummeVorliegendeZahlungen = New System.Windows.Forms.TextBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.txtSummeZahlungen = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSummeZinsen = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.txtSummeKosten = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtSummeForderungen = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtSummeRestschuld = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.dxGridControlFiles = New DevExpress.XtraGrid.GridControl()
        Me.dxGridViewFiles = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.btnMinus7 = New System.Windows.Forms.Button()
        Me.btnAdd7 = New System.Windows.Forms.Button()
        Me.dtpWVL = New System.Windows.Forms.DateTimePicker()
        Me.btnWvlRemove = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnWvlSetzen = New System.Windows.Forms.Button()
        Me.picCloseZahlung = New System.Windows.Forms.PictureBox()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.lblRest = New System.Windows.Forms.Label()
        Me.lblAZ = New System.Windows.Forms.Label()
        Me.lblSchuldner = New System.Windows.Forms.Label()
        Me.lblGläubiger = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.txtZahlungText = New System.Windows.Forms.TextBox()
        Me.btnZahlungseingangBuchen = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtBoxBetrag = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpZahlung = New System.Windows.Forms.DateTimePicker()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.toggleSimulateDate = New DevExpress.XtraEditors.ToggleSwitch()
        Me.lblSimulationOnOff = New System.Windows.Forms.Label()
        Me.dtpSimulationDate = New System.Windows.Forms.DateTimePicker()
        Me.btnSimulateDate = New DevExpress.XtraEditors.SimpleButton()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnClearFilter = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.btnSelectSwap = New System.Windows.Forms.Button()
        Me.txtSearchSchuldner = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.cboFilter = New System.Windows.Forms.ComboBox()
        Me.txtSearchGläubiger = New System.Windows.Forms.TextBox()
        Me.txtSearchAktenzeichen = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.chkIE = New System.Windows.Forms.CheckBox()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.picCloseVideos = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LinkLabel2 = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel1 = New System.Windows.Forms.LinkLabel()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsFM.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.cmsCache.SuspendLayout()
        Me.cmsFolders.SuspendLayout()
        Me.cmsMahnschreiben.SuspendLayout()
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelFMListe.SuspendLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer3.Panel1.SuspendLayout()
        Me.SplitContainer3.Panel2.SuspendLayout()
        Me.SplitContainer3.SuspendLayout()
        Me.cmsPanels.SuspendLayout()
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer2.Panel1.SuspendLayout()
        Me.SplitContainer2.Panel2.SuspendLayout()
        Me.SplitContainer2.SuspendLayout()
        Me.Panel1.SuspendLayout()
        CType(Me.picCloseSums, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dxGridControlFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dxGridViewFiles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel3.SuspendLayout()
        CType(Me.picCloseZahlung, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        CType(Me.toggleSimulateDate.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picCloseVideos, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnOpen
        '
        Me.btnOpen.FlatAppearance.BorderSize = 0
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOpen.ForeColor = System.Drawing.Color.Navy
        Me.btnOpen.Image = My.Resources.Resources.folder_32
        Me.btnOpen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOpen.Location = New System.Drawing.Point(239, 5)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnOpen.Size = New System.Drawing.Size(260, 44)
        Me.btnOpen.TabIndex = 19
        Me.btnOpen.Text = "Bestehende Forderungsaufstellung ö&ffnen"
        Me.btnOpen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetTitle(Me.btnOpen, "Öffnen")
        Me.ToolTipController1.SetToolTip(Me.btnOpen, "Öffnet den Dialog ""Datei Öffnen"", womit Sie eine beliebige Forderungsaufstellung " &
        "öffnen können.")
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'cmsFM
        '
        Me.cmsFM.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsFM.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.ToolStripMenuItem3, Me.DateiImExplorerAnzeigenToolStripMenuItem, Me.LöschenToolStripMenuItem, Me.ToolStripMenuItem8, Me.ArchivierenToolStripMenuItem, Me.AlleMarkiertenInsArchivVerschiebenToolStripMenuItem, Me.ArchiveAnzeigenToolStripMenuItem, Me.ToolStripMenuItem2, Me.VorliegendeForderungenToolStripMenuItem, Me.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem, Me.VorliegendeZahlungenToolStripMenuItem, Me.ZahlungenImportierenToolStripMenuItem, Me.VerknüpfteDokumenteToolStripMenuItem, Me.ToolStripMenuItem5, Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem, Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem, Me.ToolStripMenuItem12, Me.PerEMailSendenAnToolStripMenuItem, Me.MahnschreibenErstellenToolStripMenuItem, Me.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem, Me.ToolStripMenuItem4, Me.DruckenPDFToolStripMenuItem, Me.DruckenPDFHochToolStripMenuItem, Me.DruckenWordToolStripMenuItem, Me.ToolStripMenuItem1, Me.MarkierenToolStripMenuItem, Me.TechnischeInformationenToolStripMenuItem, Me.ToolStripMenuItem6, Me.SpaltenbreitenToolStripMenuItem, Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem, Me.SpaltenbreitenSpeichernToolStripMenuItem, Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem})
        Me.cmsFM.Name = "cmsFM"
        Me.cmsFM.Size = New System.Drawing.Size(454, 724)
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = My.Resources.Resources.folder_32
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(450, 6)
        '
        'DateiImExplorerAnzeigenToolStripMenuItem
        '
        Me.DateiImExplorerAnzeigenToolStripMenuItem.Image = My.Resources.Resources.Open2_16x16
        Me.DateiImExplorerAnzeigenToolStripMenuItem.Name = "DateiImExplorerAnzeigenToolStripMenuItem"
        Me.DateiImExplorerAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.DateiImExplorerAnzeigenToolStripMenuItem.Text = "Datei im Explorer anzeigen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Image = My.Resources.Resources.dele1_image
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.LöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(450, 6)
        '
        'ArchivierenToolStripMenuItem
        '
        Me.ArchivierenToolStripMenuItem.Image = My.Resources.Resources.Delete_32x321
        Me.ArchivierenToolStripMenuItem.Name = "ArchivierenToolStripMenuItem"
        Me.ArchivierenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.ArchivierenToolStripMenuItem.Text = "Ins Archiv verschieben"
        '
        'AlleMarkiertenInsArchivVerschiebenToolStripMenuItem
        '
        Me.AlleMarkiertenInsArchivVerschiebenToolStripMenuItem.Name = "AlleMarkiertenInsArchivVerschiebenToolStripMenuItem"
        Me.AlleMarkiertenInsArchivVerschiebenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.AlleMarkiertenInsArchivVerschiebenToolStripMenuItem.Text = "Alle Markierten ins Archiv verschieben"
        '
        'ArchiveAnzeigenToolStripMenuItem
        '
        Me.ArchiveAnzeigenToolStripMenuItem.Image = My.Resources.Resources.Article_32x32
        Me.ArchiveAnzeigenToolStripMenuItem.Name = "ArchiveAnzeigenToolStripMenuItem"
        Me.ArchiveAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.ArchiveAnzeigenToolStripMenuItem.Text = "Archiv anzeigen"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(450, 6)
        '
        'VorliegendeForderungenToolStripMenuItem
        '
        Me.VorliegendeForderungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem, Me.LöschenVorliegendeForderungenToolStripMenuItem})
        Me.VorliegendeForderungenToolStripMenuItem.Name = "VorliegendeForderungenToolStripMenuItem"
        Me.VorliegendeForderungenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.VorliegendeForderungenToolStripMenuItem.Text = "Vorliegende Forderungen"
        '
        'ÜbernehmenVorliegendeForderungenToolStripMenuItem
        '
        Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem.Image = My.Resources.Resources.accept16
        Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem.Name = "ÜbernehmenVorliegendeForderungenToolStripMenuItem"
        Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ÜbernehmenVorliegendeForderungenToolStripMenuItem.Text = "übernehmen"
        '
        'LöschenVorliegendeForderungenToolStripMenuItem
        '
        Me.LöschenVorliegendeForderungenToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.LöschenVorliegendeForderungenToolStripMenuItem.Name = "LöschenVorliegendeForderungenToolStripMenuItem"
        Me.LöschenVorliegendeForderungenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LöschenVorliegendeForderungenToolStripMenuItem.Text = "löschen"
        '
        'VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem
        '
        Me.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem.Name = "VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem"
        Me.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem.Text = "Vorliegende Forderungen aller Sichtbaren übernehmen"
        '
        'VorliegendeZahlungenToolStripMenuItem
        '
        Me.VorliegendeZahlungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem, Me.LöschenVorliegendeZahlungenToolStripMenuItem})
        Me.VorliegendeZahlungenToolStripMenuItem.Name = "VorliegendeZahlungenToolStripMenuItem"
        Me.VorliegendeZahlungenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.VorliegendeZahlungenToolStripMenuItem.Text = "Vorliegende Zahlungen"
        '
        'ÜbernehmenVorliegendeZahlungenToolStripMenuItem
        '
        Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Image = My.Resources.Resources.accept16
        Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Name = "ÜbernehmenVorliegendeZahlungenToolStripMenuItem"
        Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.ÜbernehmenVorliegendeZahlungenToolStripMenuItem.Text = "übernehmen"
        '
        'LöschenVorliegendeZahlungenToolStripMenuItem
        '
        Me.LöschenVorliegendeZahlungenToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.LöschenVorliegendeZahlungenToolStripMenuItem.Name = "LöschenVorliegendeZahlungenToolStripMenuItem"
        Me.LöschenVorliegendeZahlungenToolStripMenuItem.Size = New System.Drawing.Size(142, 22)
        Me.LöschenVorliegendeZahlungenToolStripMenuItem.Text = "löschen"
        '
        'ZahlungenImportierenToolStripMenuItem
        '
        Me.ZahlungenImportierenToolStripMenuItem.Name = "ZahlungenImportierenToolStripMenuItem"
        Me.ZahlungenImportierenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.ZahlungenImportierenToolStripMenuItem.Text = "Zahlungen importieren"
        Me.ZahlungenImportierenToolStripMenuItem.Visible = False
        '
        'VerknüpfteDokumenteToolStripMenuItem
        '
        Me.VerknüpfteDokumenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DokumentToolStripMenuItem})
        Me.VerknüpfteDokumenteToolStripMenuItem.Name = "VerknüpfteDokumenteToolStripMenuItem"
        Me.VerknüpfteDokumenteToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.VerknüpfteDokumenteToolStripMenuItem.Text = "Verknüpfte Dokumente"
        Me.VerknüpfteDokumenteToolStripMenuItem.Visible = False
        '
        'DokumentToolStripMenuItem
        '
        Me.DokumentToolStripMenuItem.Name = "DokumentToolStripMenuItem"
        Me.DokumentToolStripMenuItem.Size = New System.Drawing.Size(146, 22)
        Me.DokumentToolStripMenuItem.Text = "<Dokument>"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(450, 6)
        '
        'BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem
        '
        Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.Image = My.Resources.Resources.Add_32x32
        Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.Name = "BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem"
        Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem.Text = "Buchung hinzufügen/entfernen zu/von allen Sichtbaren..."
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(450, 6)
        '
        'PerEMailSendenAnToolStripMenuItem
        '
        Me.PerEMailSendenAnToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GläubigerSendenToolStripMenuItem, Me.SchuldnerSendenToolStripMenuItem})
        Me.PerEMailSendenAnToolStripMenuItem.Image = My.Resources.Resources.envelope
        Me.PerEMailSendenAnToolStripMenuItem.Name = "PerEMailSendenAnToolStripMenuItem"
        Me.PerEMailSendenAnToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.PerEMailSendenAnToolStripMenuItem.Text = "per E-Mail senden an..."
        '
        'GläubigerSendenToolStripMenuItem
        '
        Me.GläubigerSendenToolStripMenuItem.Name = "GläubigerSendenToolStripMenuItem"
        Me.GläubigerSendenToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.GläubigerSendenToolStripMenuItem.Text = "Gläubiger"
        '
        'SchuldnerSendenToolStripMenuItem
        '
        Me.SchuldnerSendenToolStripMenuItem.Name = "SchuldnerSendenToolStripMenuItem"
        Me.SchuldnerSendenToolStripMenuItem.Size = New System.Drawing.Size(127, 22)
        Me.SchuldnerSendenToolStripMenuItem.Text = "Schuldner"
        '
        'MahnschreibenErstellenToolStripMenuItem
        '
        Me.MahnschreibenErstellenToolStripMenuItem.Image = My.Resources.Resources.document16_image
        Me.MahnschreibenErstellenToolStripMenuItem.Name = "MahnschreibenErstellenToolStripMenuItem"
        Me.MahnschreibenErstellenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.MahnschreibenErstellenToolStripMenuItem.Text = "Mahnschreiben erstellen"
        '
        'MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem
        '
        Me.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem.Name = "MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem"
        Me.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem.Text = "Mahnschreiben an alle Markierten erstellen"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(450, 6)
        '
        'DruckenPDFToolStripMenuItem
        '
        Me.DruckenPDFToolStripMenuItem.Image = My.Resources.Resources.print_48
        Me.DruckenPDFToolStripMenuItem.Name = "DruckenPDFToolStripMenuItem"
        Me.DruckenPDFToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.DruckenPDFToolStripMenuItem.Text = "Drucken (PDF) - Querformat"
        '
        'DruckenPDFHochToolStripMenuItem
        '
        Me.DruckenPDFHochToolStripMenuItem.Image = My.Resources.Resources.print_48
        Me.DruckenPDFHochToolStripMenuItem.Name = "DruckenPDFHochToolStripMenuItem"
        Me.DruckenPDFHochToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.DruckenPDFHochToolStripMenuItem.Text = "Drucken (PDF) - Hochformat"
        '
        'DruckenWordToolStripMenuItem
        '
        Me.DruckenWordToolStripMenuItem.Image = My.Resources.Resources.print_48
        Me.DruckenWordToolStripMenuItem.Name = "DruckenWordToolStripMenuItem"
        Me.DruckenWordToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.DruckenWordToolStripMenuItem.Text = "Drucken (Word)"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(450, 6)
        '
        'MarkierenToolStripMenuItem
        '
        Me.MarkierenToolStripMenuItem.Checked = True
        Me.MarkierenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MarkierenToolStripMenuItem.Name = "MarkierenToolStripMenuItem"
        Me.MarkierenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.MarkierenToolStripMenuItem.Text = "Markiert"
        '
        'TechnischeInformationenToolStripMenuItem
        '
        Me.TechnischeInformationenToolStripMenuItem.Image = My.Resources.Resources.info
        Me.TechnischeInformationenToolStripMenuItem.Name = "TechnischeInformationenToolStripMenuItem"
        Me.TechnischeInformationenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.TechnischeInformationenToolStripMenuItem.Text = "Technische Informationen"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(450, 6)
        '
        'SpaltenbreitenToolStripMenuItem
        '
        Me.SpaltenbreitenToolStripMenuItem.Enabled = False
        Me.SpaltenbreitenToolStripMenuItem.Name = "SpaltenbreitenToolStripMenuItem"
        Me.SpaltenbreitenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.SpaltenbreitenToolStripMenuItem.Text = "Listenspalten (Sichtbarkeit, Reihenfolge, Spaltenbreite):"
        '
        'GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem
        '
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnsichtAToolStripMenuItem1, Me.AnsichtBToolStripMenuItem1, Me.AnsichtCToolStripMenuItem1, Me.AnsichtDToolStripMenuItem1, Me.AnsichtEToolStripMenuItem1, Me.AnsichtFToolStripMenuItem1, Me.ToolStripMenuItem11, Me.StandardAnsichtToolStripMenuItem})
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Image = My.Resources.Resources.Refresh_16x16
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Name = "GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem"
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Text = "Ansicht wiederherstellen"
        '
        'AnsichtAToolStripMenuItem1
        '
        Me.AnsichtAToolStripMenuItem1.Name = "AnsichtAToolStripMenuItem1"
        Me.AnsichtAToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtAToolStripMenuItem1.Tag = "A"
        Me.AnsichtAToolStripMenuItem1.Text = "Ansicht A"
        '
        'AnsichtBToolStripMenuItem1
        '
        Me.AnsichtBToolStripMenuItem1.Name = "AnsichtBToolStripMenuItem1"
        Me.AnsichtBToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtBToolStripMenuItem1.Tag = "B"
        Me.AnsichtBToolStripMenuItem1.Text = "Ansicht B"
        '
        'AnsichtCToolStripMenuItem1
        '
        Me.AnsichtCToolStripMenuItem1.Name = "AnsichtCToolStripMenuItem1"
        Me.AnsichtCToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtCToolStripMenuItem1.Tag = "C"
        Me.AnsichtCToolStripMenuItem1.Text = "Ansicht C"
        '
        'AnsichtDToolStripMenuItem1
        '
        Me.AnsichtDToolStripMenuItem1.Name = "AnsichtDToolStripMenuItem1"
        Me.AnsichtDToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtDToolStripMenuItem1.Tag = "D"
        Me.AnsichtDToolStripMenuItem1.Text = "Ansicht D"
        '
        'AnsichtEToolStripMenuItem1
        '
        Me.AnsichtEToolStripMenuItem1.Name = "AnsichtEToolStripMenuItem1"
        Me.AnsichtEToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtEToolStripMenuItem1.Tag = "E"
        Me.AnsichtEToolStripMenuItem1.Text = "Ansicht E"
        '
        'AnsichtFToolStripMenuItem1
        '
        Me.AnsichtFToolStripMenuItem1.Name = "AnsichtFToolStripMenuItem1"
        Me.AnsichtFToolStripMenuItem1.Size = New System.Drawing.Size(259, 22)
        Me.AnsichtFToolStripMenuItem1.Tag = "F"
        Me.AnsichtFToolStripMenuItem1.Text = "Ansicht F"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(256, 6)
        '
        'StandardAnsichtToolStripMenuItem
        '
        Me.StandardAnsichtToolStripMenuItem.Name = "StandardAnsichtToolStripMenuItem"
        Me.StandardAnsichtToolStripMenuItem.Size = New System.Drawing.Size(259, 22)
        Me.StandardAnsichtToolStripMenuItem.Tag = "Standard"
        Me.StandardAnsichtToolStripMenuItem.Text = "Auf Standard-Ansicht zurücksetzen"
        '
        'SpaltenbreitenSpeichernToolStripMenuItem
        '
        Me.SpaltenbreitenSpeichernToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnsichtAToolStripMenuItem, Me.AnsichtBToolStripMenuItem, Me.AnsichtCToolStripMenuItem, Me.AnsichtDToolStripMenuItem, Me.AnsichtEToolStripMenuItem, Me.AnsichtFToolStripMenuItem})
        Me.SpaltenbreitenSpeichernToolStripMenuItem.Image = My.Resources.Resources.floppyDisc
        Me.SpaltenbreitenSpeichernToolStripMenuItem.Name = "SpaltenbreitenSpeichernToolStripMenuItem"
        Me.SpaltenbreitenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.SpaltenbreitenSpeichernToolStripMenuItem.Text = "Ansicht speichern"
        '
        'AnsichtAToolStripMenuItem
        '
        Me.AnsichtAToolStripMenuItem.Name = "AnsichtAToolStripMenuItem"
        Me.AnsichtAToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtAToolStripMenuItem.Tag = "A"
        Me.AnsichtAToolStripMenuItem.Text = "Ansicht A"
        '
        'AnsichtBToolStripMenuItem
        '
        Me.AnsichtBToolStripMenuItem.Name = "AnsichtBToolStripMenuItem"
        Me.AnsichtBToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtBToolStripMenuItem.Tag = "B"
        Me.AnsichtBToolStripMenuItem.Text = "Ansicht B"
        '
        'AnsichtCToolStripMenuItem
        '
        Me.AnsichtCToolStripMenuItem.Name = "AnsichtCToolStripMenuItem"
        Me.AnsichtCToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtCToolStripMenuItem.Tag = "C"
        Me.AnsichtCToolStripMenuItem.Text = "Ansicht C"
        '
        'AnsichtDToolStripMenuItem
        '
        Me.AnsichtDToolStripMenuItem.Name = "AnsichtDToolStripMenuItem"
        Me.AnsichtDToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtDToolStripMenuItem.Tag = "D"
        Me.AnsichtDToolStripMenuItem.Text = "Ansicht D"
        '
        'AnsichtEToolStripMenuItem
        '
        Me.AnsichtEToolStripMenuItem.Name = "AnsichtEToolStripMenuItem"
        Me.AnsichtEToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtEToolStripMenuItem.Tag = "E"
        Me.AnsichtEToolStripMenuItem.Text = "Ansicht E"
        '
        'AnsichtFToolStripMenuItem
        '
        Me.AnsichtFToolStripMenuItem.Name = "AnsichtFToolStripMenuItem"
        Me.AnsichtFToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.AnsichtFToolStripMenuItem.Tag = "F"
        Me.AnsichtFToolStripMenuItem.Text = "Ansicht F"
        '
        'BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem
        '
        Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Name = "BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem"
        Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem.Text = "Beim Beenden auf Änderungen prüfen und fragen..."
        '
        'btnNew
        '
        Me.btnNew.FlatAppearance.BorderSize = 0
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnNew.ForeColor = System.Drawing.Color.Navy
        Me.btnNew.Image = My.Resources.Resources.plus_32
        Me.btnNew.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnNew.Location = New System.Drawing.Point(3, 5)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnNew.Size = New System.Drawing.Size(244, 44)
        Me.btnNew.TabIndex = 18
        Me.btnNew.Text = "&Neue Forderungsaufstellung erstellen"
        Me.btnNew.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetTitle(Me.btnNew, "Neu")
        Me.ToolTipController1.SetToolTip(Me.btnNew, "Erstellen Sie hiermit eine neue Forderungsaufstellung!")
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SplitContainer1.Panel1.ContextMenuStrip = Me.cmsCache
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnReload)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnFolder)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnZahlungenImport)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnOpenArchiveFolder)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnAcceptSuggestedDebits)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnMahnschreiben)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnPDF)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnExcel)
        Me.SplitContainer1.Panel1.Controls.Add(Me.Label21)
        Me.SplitContainer1.Panel1.Controls.Add(Me.radVorliegendeForderungen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.lblFolder)
        Me.SplitContainer1.Panel1.Controls.Add(Me.radVorliegendeZahlungen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.radNurOffene)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.radAlle)
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtSearch)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnOpen)
        Me.SplitContainer1.Panel1.Controls.Add(Me.btnNew)
        Me.SplitContainer1.Panel1.Controls.Add(Me.SeparatorControl1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelFMListe)
        Me.SplitContainer1.Panel1MinSize = 50
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.SplitContainer3)
        Me.SplitContainer1.Size = New System.Drawing.Size(1400, 641)
        Me.SplitContainer1.SplitterDistance = 142
        Me.SplitContainer1.SplitterWidth = 3
        Me.SplitContainer1.TabIndex = 20
        '
        'cmsCache
        '
        Me.cmsCache.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.cmsCache.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ListeNeuAufbauenToolStripMenuItem})
        Me.cmsCache.Name = "cmsCache"
        Me.cmsCache.Size = New System.Drawing.Size(320, 26)
        '
        'ListeNeuAufbauenToolStripMenuItem
        '
        Me.ListeNeuAufbauenToolStripMenuItem.Name = "ListeNeuAufbauenToolStripMenuItem"
        Me.ListeNeuAufbauenToolStripMenuItem.Size = New System.Drawing.Size(319, 22)
        Me.ListeNeuAufbauenToolStripMenuItem.Text = "lokalen Cache löschen und Liste neu aufbauen"
        '
        'btnReload
        '
        Me.btnReload.ContextMenuStrip = Me.cmsFolders
        Me.btnReload.FlatAppearance.BorderSize = 0
        Me.btnReload.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReload.ForeColor = System.Drawing.Color.Navy
        Me.btnReload.Image = My.Resources.Resources.order32
        Me.btnReload.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReload.Location = New System.Drawing.Point(498, 5)
        Me.btnReload.Name = "btnReload"
        Me.btnReload.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnReload.Size = New System.Drawing.Size(159, 44)
        Me.btnReload.TabIndex = 20
        Me.btnReload.Text = "Liste neu aufbauen"
        Me.btnReload.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTipController1.SetTitle(Me.btnReload, "Liste aktualisieren")
        Me.ToolTipController1.SetToolTip(Me.btnReload, "Löscht zwischengespeicherte Daten (Cache) und erzeugt die angezeigte Liste komple" &
        "tt neu und löscht Ihre Markierungen.")
        Me.btnReload.UseVisualStyleBackColor = True
        '
        'cmsFolders
        '
        Me.cmsFolders.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem, Me.ListeLöschenToolStripMenuItem, Me.AnderesStammverzeichnisAuswählenToolStripMenuItem, Me.ToolStripMenuItem10, Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem, Me.AktuellenImportOrdnerÖffnenToolStripMenuItem, Me.AktuellesArchivÖffnenToolStripMenuItem, Me.ToolStripMenuItem9, Me.ListeAktualisierenToolStripMenuItem, Me.ListeNeuAufbauenToolStripMenuItem1})
        Me.cmsFolders.Name = "cmsFolders"
        Me.cmsFolders.Size = New System.Drawing.Size(306, 192)
        '
        'ZuletztVerwendeteVerzeichnisseToolStripMenuItem
        '
        Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Folder_MRU1ToolStripMenuItem, Me.Folder_MRU2ToolStripMenuItem, Me.Folder_MRU3ToolStripMenuItem, Me.Folder_MRU4ToolStripMenuItem, Me.Folder_MRU5ToolStripMenuItem, Me.Folder_MRU6ToolStripMenuItem, Me.Folder_MRU7ToolStripMenuItem, Me.Folder_MRU8ToolStripMenuItem, Me.Folder_MRU9ToolStripMenuItem})
        Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem.Name = "ZuletztVerwendeteVerzeichnisseToolStripMenuItem"
        Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ZuletztVerwendeteVerzeichnisseToolStripMenuItem.Text = "Zuletzt verwendete Verzeichnisse"
        '
        'Folder_MRU1ToolStripMenuItem
        '
        Me.Folder_MRU1ToolStripMenuItem.Name = "Folder_MRU1ToolStripMenuItem"
        Me.Folder_MRU1ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU1ToolStripMenuItem.Text = "Dummy1"
        '
        'Folder_MRU2ToolStripMenuItem
        '
        Me.Folder_MRU2ToolStripMenuItem.Name = "Folder_MRU2ToolStripMenuItem"
        Me.Folder_MRU2ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU2ToolStripMenuItem.Text = "Ordner 2"
        '
        'Folder_MRU3ToolStripMenuItem
        '
        Me.Folder_MRU3ToolStripMenuItem.Name = "Folder_MRU3ToolStripMenuItem"
        Me.Folder_MRU3ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU3ToolStripMenuItem.Text = "Ordner 3"
        '
        'Folder_MRU4ToolStripMenuItem
        '
        Me.Folder_MRU4ToolStripMenuItem.Name = "Folder_MRU4ToolStripMenuItem"
        Me.Folder_MRU4ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU4ToolStripMenuItem.Text = "Ordner 4"
        '
        'Folder_MRU5ToolStripMenuItem
        '
        Me.Folder_MRU5ToolStripMenuItem.Name = "Folder_MRU5ToolStripMenuItem"
        Me.Folder_MRU5ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU5ToolStripMenuItem.Text = "Ordner 5"
        '
        'Folder_MRU6ToolStripMenuItem
        '
        Me.Folder_MRU6ToolStripMenuItem.Name = "Folder_MRU6ToolStripMenuItem"
        Me.Folder_MRU6ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU6ToolStripMenuItem.Text = "Ordner 6"
        '
        'Folder_MRU7ToolStripMenuItem
        '
        Me.Folder_MRU7ToolStripMenuItem.Name = "Folder_MRU7ToolStripMenuItem"
        Me.Folder_MRU7ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU7ToolStripMenuItem.Text = "Ordner 7"
        '
        'Folder_MRU8ToolStripMenuItem
        '
        Me.Folder_MRU8ToolStripMenuItem.Name = "Folder_MRU8ToolStripMenuItem"
        Me.Folder_MRU8ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU8ToolStripMenuItem.Text = "Ordner 8"
        '
        'Folder_MRU9ToolStripMenuItem
        '
        Me.Folder_MRU9ToolStripMenuItem.Name = "Folder_MRU9ToolStripMenuItem"
        Me.Folder_MRU9ToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.Folder_MRU9ToolStripMenuItem.Text = "Ordner 9"
        '
        'ListeLöschenToolStripMenuItem
        '
        Me.ListeLöschenToolStripMenuItem.Image = My.Resources.Resources.delete_16x16
        Me.ListeLöschenToolStripMenuItem.Name = "ListeLöschenToolStripMenuItem"
        Me.ListeLöschenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ListeLöschenToolStripMenuItem.Text = "Liste der zuletzt verwendeten Löschen"
        '
        'AnderesStammverzeichnisAuswählenToolStripMenuItem
        '
        Me.AnderesStammverzeichnisAuswählenToolStripMenuItem.Image = My.Resources.Resources.folder_32
        Me.AnderesStammverzeichnisAuswählenToolStripMenuItem.Name = "AnderesStammverzeichnisAuswählenToolStripMenuItem"
        Me.AnderesStammverzeichnisAuswählenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.AnderesStammverzeichnisAuswählenToolStripMenuItem.Text = "Anderes Stammverzeichnis auswählen"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(302, 6)
        '
        'AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem
        '
        Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem.Image = My.Resources.Resources.Article_32x32
        Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem.Name = "AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem"
        Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem.Text = "Aktuelles Verzeichnis im Explorer anzeigen"
        '
        'AktuellenImportOrdnerÖffnenToolStripMenuItem
        '
        Me.AktuellenImportOrdnerÖffnenToolStripMenuItem.Name = "AktuellenImportOrdnerÖffnenToolStripMenuItem"
        Me.AktuellenImportOrdnerÖffnenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.AktuellenImportOrdnerÖffnenToolStripMenuItem.Text = "Aktuellen Import-Ordner im Explorer öffnen"
        '
        'AktuellesArchivÖffnenToolStripMenuItem
        '
        Me.AktuellesArchivÖffnenToolStripMenuItem.Name = "AktuellesArchivÖffnenToolStripMenuItem"
        Me.AktuellesArchivÖffnenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.AktuellesArchivÖffnenToolStripMenuItem.Text = "Aktuelles Archiv öffnen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(302, 6)
        '
        'ListeAktualisierenToolStripMenuItem
        '
        Me.ListeAktualisierenToolStripMenuItem.Image = My.Resources.Resources.Refresh_16x16
        Me.ListeAktualisierenToolStripMenuItem.Name = "ListeAktualisierenToolStripMenuItem"
        Me.ListeAktualisierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ListeAktualisierenToolStripMenuItem.Size = New System.Drawing.Size(305, 22)
        Me.ListeAktualisierenToolStripMenuItem.Text = "Liste aktualisieren"
        '
        'ListeNeuAufbauenToolStripMenuItem1
        '
        Me.ListeNeuAufbauenToolStripMenuItem1.Name = "ListeNeuAufbauenToolStripMenuItem1"
        Me.ListeNeuAufbauenToolStripMenuItem1.ShortcutKeys = System.Windows.Forms.Keys.F5
        Me.ListeNeuAufbauenToolStripMenuItem1.Size = New System.Drawing.Size(305, 22)
        Me.ListeNeuAufbauenToolStripMenuItem1.Text = "Liste neu aufbauen (Cache löschen)"
        '
        'btnFolder
        '
        Me.btnFolder.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnFolder.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnFolder.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnFolder.Appearance.Options.UseBackColor = True
        Me.btnFolder.Appearance.Options.UseBorderColor = True
        Me.btnFolder.Appearance.Options.UseForeColor = True
        Me.btnFolder.Appearance.Options.UseTextOptions = True
        Me.btnFolder.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
        Me.btnFolder.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFolder.ContextMenuStrip = Me.cmsFM
        Me.btnFolder.ImageOptions.Image = CType(resources.GetObject("btnFolder.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFolder.Location = New System.Drawing.Point(662, 30)
        Me.btnFolder.Name = "btnFolder"
        Me.btnFolder.Size = New System.Drawing.Size(362, 22)
        Me.btnFolder.TabIndex = 44
        Me.btnFolder.Text = "Öffnen Sie eine Forderungsaufstellung durch Doppelklick auf den Eintrag in der Li" &
    "ste."
        Me.btnFolder.ToolTipIconType = DevExpress.Utils.ToolTipIconType.Information
        Me.btnFolder.ToolTipTitle = "Hauptverzeichnis auswählen"
        '
        'btnZahlungenImport
        '
        Me.btnZahlungenImport.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnZahlungenImport.Appearance.Options.UseForeColor = True
        Me.btnZahlungenImport.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnZahlungenImport.ContextMenuStrip = Me.cmsFM
        Me.btnZahlungenImport.ImageOptions.Image = CType(resources.GetObject("btnZahlungenImport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnZahlungenImport.Location = New System.Drawing.Point(862, 60)
        Me.btnZahlungenImport.Name = "btnZahlungenImport"
        Me.btnZahlungenImport.Size = New System.Drawing.Size(162, 28)
        Me.btnZahlungenImport.TabIndex = 43
        Me.btnZahlungenImport.Text = "Zahlungen importieren"
        Me.btnZahlungenImport.ToolTipTitle = "Zahlungen importieren"
        '
        'btnOpenArchiveFolder
        '
        Me.btnOpenArchiveFolder.Appearance.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.Appearance.BackColor2 = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.Appearance.BorderColor = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.Appearance.Options.UseBackColor = True
        Me.btnOpenArchiveFolder.Appearance.Options.UseBorderColor = True
        Me.btnOpenArchiveFolder.AppearanceDisabled.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.AppearanceDisabled.BackColor2 = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.AppearanceDisabled.Options.UseBackColor = True
        Me.btnOpenArchiveFolder.AppearanceHovered.BackColor = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.AppearanceHovered.BorderColor = System.Drawing.Color.Transparent
        Me.btnOpenArchiveFolder.AppearanceHovered.Options.UseBackColor = True
        Me.btnOpenArchiveFolder.AppearanceHovered.Options.UseBorderColor = True
        Me.btnOpenArchiveFolder.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.UltraFlat
        Me.btnOpenArchiveFolder.ImageOptions.SvgImage = CType(resources.GetObject("btnOpenArchiveFolder.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnOpenArchiveFolder.Location = New System.Drawing.Point(1036, 5)
        Me.btnOpenArchiveFolder.Name = "btnOpenArchiveFolder"
        Me.btnOpenArchiveFolder.Size = New System.Drawing.Size(163, 44)
        Me.btnOpenArchiveFolder.TabIndex = 42
        Me.btnOpenArchiveFolder.Text = "Archivordner öffnen"
        '
        'btnAcceptSuggestedDebits
        '
        Me.btnAcceptSuggestedDebits.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnAcceptSuggestedDebits.Appearance.Options.UseForeColor = True
        Me.btnAcceptSuggestedDebits.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnAcceptSuggestedDebits.ContextMenuStrip = Me.cmsFM
        Me.btnAcceptSuggestedDebits.ImageOptions.Image = My.Resources.Resources.accept16
        Me.btnAcceptSuggestedDebits.Location = New System.Drawing.Point(8, 60)
        Me.btnAcceptSuggestedDebits.Name = "btnAcceptSuggestedDebits"
        Me.btnAcceptSuggestedDebits.Size = New System.Drawing.Size(234, 28)
        Me.btnAcceptSuggestedDebits.TabIndex = 26
        Me.btnAcceptSuggestedDebits.Text = "Vorliegende Forderungen übernehmen"
        Me.btnAcceptSuggestedDebits.ToolTip = "Übernimmt die vorliegenden Forderungen der angezeigten markierten Forderungsaufst" &
    "ellungen. "
        Me.btnAcceptSuggestedDebits.ToolTipTitle = "Vorliegende Forderungen übernehmen"
        '
        'btnMahnschreiben
        '
        Me.btnMahnschreiben.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnMahnschreiben.Appearance.Options.UseForeColor = True
        Me.btnMahnschreiben.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnMahnschreiben.ContextMenuStrip = Me.cmsMahnschreiben
        Me.btnMahnschreiben.ImageOptions.Image = My.Resources.Resources.word_image
        Me.btnMahnschreiben.Location = New System.Drawing.Point(251, 60)
        Me.btnMahnschreiben.Name = "btnMahnschreiben"
        Me.btnMahnschreiben.Size = New System.Drawing.Size(242, 28)
        Me.btnMahnschreiben.TabIndex = 25
        Me.btnMahnschreiben.Text = "Mahnschreiben erstellen"
        Me.btnMahnschreiben.ToolTip = "Erstellt Mahnschreiben zu aktuellem oder zu allen markierten Forderungsaufstellun" &
    "gen, sofern jeweils eine Restschuld vorliegt,"
        Me.btnMahnschreiben.ToolTipTitle = "Mahnschreiben erstellen"
        '
        'cmsMahnschreiben
        '
        Me.cmsMahnschreiben.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsMahnschreiben.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MahnschreibenErstellenToolStripMenuItem1, Me.ToolStripMenuItem7, Me.VorlagenVerzeichnisÖffnenToolStripMenuItem, Me.VorlageÖffnenToolStripMenuItem})
        Me.cmsMahnschreiben.Name = "cmsMahnschreiben"
        Me.cmsMahnschreiben.Size = New System.Drawing.Size(222, 76)
        '
        'MahnschreibenErstellenToolStripMenuItem1
        '
        Me.MahnschreibenErstellenToolStripMenuItem1.Name = "MahnschreibenErstellenToolStripMenuItem1"
        Me.MahnschreibenErstellenToolStripMenuItem1.Size = New System.Drawing.Size(221, 22)
        Me.MahnschreibenErstellenToolStripMenuItem1.Text = "Mahnschreiben erstellen"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(218, 6)
        '
        'VorlagenVerzeichnisÖffnenToolStripMenuItem
        '
        Me.VorlagenVerzeichnisÖffnenToolStripMenuItem.Name = "VorlagenVerzeichnisÖffnenToolStripMenuItem"
        Me.VorlagenVerzeichnisÖffnenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.VorlagenVerzeichnisÖffnenToolStripMenuItem.Text = "Vorlagen-Verzeichnis öffnen"
        '
        'VorlageÖffnenToolStripMenuItem
        '
        Me.VorlageÖffnenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.Schreiben1ToolStripMenuItem})
        Me.VorlageÖffnenToolStripMenuItem.Name = "VorlageÖffnenToolStripMenuItem"
        Me.VorlageÖffnenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.VorlageÖffnenToolStripMenuItem.Text = "Vorlage öffnen"
        '
        'Schreiben1ToolStripMenuItem
        '
        Me.Schreiben1ToolStripMenuItem.Name = "Schreiben1ToolStripMenuItem"
        Me.Schreiben1ToolStripMenuItem.Size = New System.Drawing.Size(135, 22)
        Me.Schreiben1ToolStripMenuItem.Text = "Schreiben 1"
        '
        'btnPDF
        '
        Me.btnPDF.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnPDF.Appearance.Options.UseForeColor = True
        Me.btnPDF.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnPDF.ContextMenuStrip = Me.cmsFM
        Me.btnPDF.ImageOptions.Image = CType(resources.GetObject("btnPDF.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPDF.Location = New System.Drawing.Point(662, 60)
        Me.btnPDF.Name = "btnPDF"
        Me.btnPDF.Size = New System.Drawing.Size(191, 28)
        Me.btnPDF.TabIndex = 24
        Me.btnPDF.Text = "PDF-Datei erzeugen (drucken)"
        Me.btnPDF.ToolTip = "Erzeugen Sie hiermit eine PDF-Datei aus der aktuell angezeigten Liste, die Sie dan" &
    "n ggf. ausdrucken oder verschicken können."
        Me.btnPDF.ToolTipTitle = "Liste drucken (PDF erzeugen)"
        '
        'btnExcel
        '
        Me.btnExcel.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnExcel.Appearance.Options.UseForeColor = True
        Me.btnExcel.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnExcel.ContextMenuStrip = Me.cmsFM
        Me.btnExcel.ImageOptions.Image = My.Resources.Resources.excel_image
        Me.btnExcel.Location = New System.Drawing.Point(503, 60)
        Me.btnExcel.Name = "btnExcel"
        Me.btnExcel.Size = New System.Drawing.Size(149, 28)
        Me.btnExcel.TabIndex = 23
        Me.btnExcel.Text = "Exportieren"
        Me.btnExcel.ToolTip = "Erstellt aus den Daten aller angezeigten Forderungsaufstellungen (auf Wunsch nur d" &
    "ie Markierten) eine Excel-Liste."
        Me.btnExcel.ToolTipTitle = "Export nach Excel"
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.ContextMenuStrip = Me.cmsFolders
        Me.Label21.ForeColor = System.Drawing.Color.DimGray
        Me.Label21.Location = New System.Drawing.Point(663, 12)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(96, 13)
        Me.Label21.TabIndex = 39
        Me.Label21.Text = "Haupt-Verzeichnis:"
        Me.ToolTip1.SetToolTip(Me.Label21, "Sie sehen eine Liste der Dateien aus dem angegebenen Verzeichnis und dessen unmi" &
        "ttelbaren Unterverzeichnissen")
        '
        'radVorliegendeForderungen
        '
        Me.radVorliegendeForderungen.AutoSize = True
        Me.radVorliegendeForderungen.ForeColor = System.Drawing.Color.Black
        Me.radVorliegendeForderungen.Location = New System.Drawing.Point(1461, 29)
        Me.radVorliegendeForderungen.Name = "radVorliegendeForderungen"
        Me.radVorliegendeForderungen.Size = New System.Drawing.Size(172, 17)
        Me.radVorliegendeForderungen.TabIndex = 27
        Me.radVorliegendeForderungen.Text = "Neue vorliegende Forderungen"
        Me.radVorliegendeForderungen.UseVisualStyleBackColor = True
        Me.radVorliegendeForderungen.Visible = False
        '
        'lblFolder
        '
        Me.lblFolder.AutoEllipsis = True
        Me.lblFolder.ContextMenuStrip = Me.cmsFolders
        Me.lblFolder.ForeColor = System.Drawing.Color.DimGray
        Me.lblFolder.Location = New System.Drawing.Point(775, 9)
        Me.lblFolder.Name = "lblFolder"
        Me.lblFolder.Size = New System.Drawing.Size(223, 18)
        Me.lblFolder.TabIndex = 38
        Me.lblFolder.Text = "Öffnen Sie eine Forderungsaufstellung durch Doppelklick auf den Eintrag in der Li" &
    "ste."
        Me.lblFolder.Visible = False
        '
        'radVorliegendeZahlungen
        '
        Me.radVorliegendeZahlungen.AutoSize = True
        Me.radVorliegendeZahlungen.ForeColor = System.Drawing.Color.Black
        Me.radVorliegendeZahlungen.Location = New System.Drawing.Point(1461, 8)
        Me.radVorliegendeZahlungen.Name = "radVorliegendeZahlungen"
        Me.radVorliegendeZahlungen.Size = New System.Drawing.Size(199, 17)
        Me.radVorliegendeZahlungen.TabIndex = 26
        Me.radVorliegendeZahlungen.Text = "Neue vorliegende (fällige) Zahlungen"
        Me.radVorliegendeZahlungen.UseVisualStyleBackColor = True
        Me.radVorliegendeZahlungen.Visible = False
        '
        'radNurOffene
        '
        Me.radNurOffene.AutoSize = True
        Me.radNurOffene.ForeColor = System.Drawing.Color.Black
        Me.radNurOffene.Location = New System.Drawing.Point(1219, 32)
        Me.radNurOffene.Name = "radNurOffene"
        Me.radNurOffene.Size = New System.Drawing.Size(160, 17)
        Me.radNurOffene.TabIndex = 22
        Me.radNurOffene.Text = "Nur mit offenen Forderungen"
        Me.radNurOffene.UseVisualStyleBackColor = True
        Me.radNurOffene.Visible = False
        '
        'btnSearch
        '
        Me.btnSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSearch.ForeColor = System.Drawing.Color.Navy
        Me.btnSearch.Image = My.Resources.Resources.magnifyingGlass
        Me.btnSearch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnSearch.Location = New System.Drawing.Point(21837, 10)
        Me.btnSearch.Name = "btnSearch"
        Me.btnSearch.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnSearch.Size = New System.Drawing.Size(33, 29)
        Me.btnSearch.TabIndex = 25
        Me.btnSearch.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.btnSearch.UseVisualStyleBackColor = True
        Me.btnSearch.Visible = False
        '
        'radAlle
        '
        Me.radAlle.AutoSize = True
        Me.radAlle.Checked = True
        Me.radAlle.ForeColor = System.Drawing.Color.Black
        Me.radAlle.Location = New System.Drawing.Point(1219, 10)
        Me.radAlle.Name = "radAlle"
        Me.radAlle.Size = New System.Drawing.Size(161, 17)
        Me.radAlle.TabIndex = 21
        Me.radAlle.TabStop = True
        Me.radAlle.Text = "Alle Forderungsaufstellungen"
        Me.radAlle.UseVisualStyleBackColor = True
        Me.radAlle.Visible = False
        '
        'txtSearch
        '
        Me.txtSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtSearch.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSearch.Location = New System.Drawing.Point(21837, 11)
        Me.txtSearch.Name = "txtSearch"
        Me.txtSearch.Size = New System.Drawing.Size(136, 27)
        Me.txtSearch.TabIndex = 23
        Me.txtSearch.Visible = False
        '
        'SeparatorControl1
        '
        Me.SeparatorControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SeparatorControl1.Location = New System.Drawing.Point(3, 44)
        Me.SeparatorControl1.Name = "SeparatorControl1"
        Me.SeparatorControl1.Size = New System.Drawing.Size(1394, 18)
        Me.SeparatorControl1.TabIndex = 40
        '
        'PanelFMListe
        '
        Me.PanelFMListe.Controls.Add(Me.btnDisplayRefreshList)
        Me.PanelFMListe.Controls.Add(Me.progressFMListe)
        Me.PanelFMListe.Controls.Add(Me.btnDisplayCalculate)
        Me.PanelFMListe.Location = New System.Drawing.Point(498, 5)
        Me.PanelFMListe.Name = "PanelFMListe"
        Me.PanelFMListe.Size = New System.Drawing.Size(159, 44)
        Me.PanelFMListe.TabIndex = 46
        Me.PanelFMListe.Visible = False
        '
        'btnDisplayRefreshList
        '
        Me.btnDisplayRefreshList.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnDisplayRefreshList.Appearance.Options.UseBackColor = True
        Me.btnDisplayRefreshList.Enabled = False
        Me.btnDisplayRefreshList.ImageOptions.Image = CType(resources.GetObject("btnDisplayRefreshList.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisplayRefreshList.Location = New System.Drawing.Point(1, 1)
        Me.btnDisplayRefreshList.Name = "btnDisplayRefreshList"
        Me.btnDisplayRefreshList.Size = New System.Drawing.Size(157, 34)
        Me.btnDisplayRefreshList.TabIndex = 48
        Me.btnDisplayRefreshList.Text = "Liste wird aufgebaut..."
        '
        'progressFMListe
        '
        Me.progressFMListe.Location = New System.Drawing.Point(0, 35)
        Me.progressFMListe.Maximum = 10000
        Me.progressFMListe.Name = "progressFMListe"
        Me.progressFMListe.Size = New System.Drawing.Size(159, 10)
        Me.progressFMListe.TabIndex = 45
        Me.ToolTipController1.SetTitle(Me.progressFMListe, "Neuberechnen läuft...")
        Me.ToolTipController1.SetToolTip(Me.progressFMListe, "Das Programm berechnet die Forderungsaufstellungen der Liste (Zinsen) für heute n" &
        "eu...")
        '
        'btnDisplayCalculate
        '
        Me.btnDisplayCalculate.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.btnDisplayCalculate.Appearance.Options.UseBackColor = True
        Me.btnDisplayCalculate.Enabled = False
        Me.btnDisplayCalculate.ImageOptions.Image = CType(resources.GetObject("btnDisplayCalculate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDisplayCalculate.Location = New System.Drawing.Point(1, 1)
        Me.btnDisplayCalculate.Name = "btnDisplayCalculate"
        Me.btnDisplayCalculate.Size = New System.Drawing.Size(157, 34)
        Me.btnDisplayCalculate.TabIndex = 47
        Me.btnDisplayCalculate.Text = "Liste wird berechnet..."
        '
        'SplitContainer3
        '
        Me.SplitContainer3.ContextMenuStrip = Me.cmsPanels
        Me.SplitContainer3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer3.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer3.IsSplitterFixed = True
        Me.SplitContainer3.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer3.Name = "SplitContainer3"
        Me.SplitContainer3.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer3.Panel1
        '
        Me.SplitContainer3.Panel1.Controls.Add(Me.SplitContainer2)
        Me.SplitContainer3.Panel1.Controls.Add(Me.Panel5)
        '
        'SplitContainer3.Panel2
        '
        Me.SplitContainer3.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.SplitContainer3.Panel2.ContextMenuStrip = Me.cmsPanels
        Me.SplitContainer3.Panel2.Controls.Add(Me.chkIE)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label16)
        Me.SplitContainer3.Panel2.Controls.Add(Me.picCloseVideos)
        Me.SplitContainer3.Panel2.Controls.Add(Me.Label1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.LinkLabel2)
        Me.SplitContainer3.Panel2.Controls.Add(Me.LinkLabel1)
        Me.SplitContainer3.Panel2.Controls.Add(Me.PictureBox2)
        Me.SplitContainer3.Size = New System.Drawing.Size(1400, 496)
        Me.SplitContainer3.SplitterDistance = 452
        Me.SplitContainer3.SplitterWidth = 3
        Me.SplitContainer3.TabIndex = 0
        '
        'cmsPanels
        '
        Me.cmsPanels.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.cmsPanels.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnzeigenToolStripMenuItem, Me.SummenpanelAnzeigenToolStripMenuItem, Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem, Me.VideosAnzeigenToolStripMenuItem})
        Me.cmsPanels.Name = "cmsPanels"
        Me.cmsPanels.Size = New System.Drawing.Size(285, 92)
        '
        'AnzeigenToolStripMenuItem
        '
        Me.AnzeigenToolStripMenuItem.Enabled = False
        Me.AnzeigenToolStripMenuItem.Name = "AnzeigenToolStripMenuItem"
        Me.AnzeigenToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.AnzeigenToolStripMenuItem.Text = "Anzeigen:"
        '
        'SummenpanelAnzeigenToolStripMenuItem
        '
        Me.SummenpanelAnzeigenToolStripMenuItem.Checked = True
        Me.SummenpanelAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.SummenpanelAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SummenpanelAnzeigenToolStripMenuItem.Name = "SummenpanelAnzeigenToolStripMenuItem"
        Me.SummenpanelAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.SummenpanelAnzeigenToolStripMenuItem.Text = "'Summen-Bereich' anzeigen"
        '
        'ZahlungseingangVerbuchenAnzeigenToolStripMenuItem
        '
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Checked = True
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Name = "ZahlungseingangVerbuchenAnzeigenToolStripMenuItem"
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.ZahlungseingangVerbuchenAnzeigenToolStripMenuItem.Text = "'Zahlungseingang verbuchen' anzeigen "
        '
        'VideosAnzeigenToolStripMenuItem
        '
        Me.VideosAnzeigenToolStripMenuItem.Checked = True
        Me.VideosAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.VideosAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VideosAnzeigenToolStripMenuItem.Name = "VideosAnzeigenToolStripMenuItem"
        Me.VideosAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(284, 22)
        Me.VideosAnzeigenToolStripMenuItem.Text = "'Videos' anzeigen"
        '
        'SplitContainer2
        '
        Me.SplitContainer2.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.SplitContainer2.ContextMenuStrip = Me.cmsPanels
        Me.SplitContainer2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer2.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer2.IsSplitterFixed = True
        Me.SplitContainer2.Location = New System.Drawing.Point(0, 41)
        Me.SplitContainer2.Name = "SplitContainer2"
        Me.SplitContainer2.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer2.Panel1
        '
        Me.SplitContainer2.Panel1.Controls.Add(Me.Panel1)
        Me.SplitContainer2.Panel1.Controls.Add(Me.dxGridControlFiles)
        '
        'SplitContainer2.Panel2
        '
        Me.SplitContainer2.Panel2.Controls.Add(Me.Panel3)
        Me.SplitContainer2.Size = New System.Drawing.Size(1400, 411)
        Me.SplitContainer2.SplitterDistance = 359
        Me.SplitContainer2.SplitterWidth = 3
        Me.SplitContainer2.TabIndex = 38
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Panel1.ContextMenuStrip = Me.cmsPanels
        Me.Panel1.Controls.Add(Me.picCloseSums)
        Me.Panel1.Controls.Add(Me.lblOpen)
        Me.Panel1.Controls.Add(Me.txtSummeVorliegendeForderungen)
        Me.Panel1.Controls.Add(Me.Label12)
        Me.Panel1.Controls.Add(Me.txtSummeVorliegendeZahlungen)
        Me.Panel1.Controls.Add(Me.Label11)
        Me.Panel1.Controls.Add(Me.txtSummeZahlungen)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txtSummeZinsen)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.txtSummeKosten)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.txtSummeForderungen)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.txtSummeRestschuld)
        Me.Panel1.Controls.Add(Me.Label4)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 306)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1400, 53)
        Me.Panel1.TabIndex = 24
        '
        'picCloseSums
        '
        Me.picCloseSums.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCloseSums.Image = My.Resources.Resources.close_click
        Me.picCloseSums.Location = New System.Drawing.Point(1364, 1)
        Me.picCloseSums.Name = "picCloseSums"
        Me.picCloseSums.Size = New System.Drawing.Size(36, 16)
        Me.picCloseSums.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCloseSums.TabIndex = 38
        Me.picCloseSums.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCloseSums, "Bereich ""Summen"" schließen.")
        Me.picCloseSums.Visible = False
        '
        'lblOpen
        '
        Me.lblOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblOpen.AutoSize = True
        Me.lblOpen.ContextMenuStrip = Me.cmsPanels
        Me.lblOpen.ForeColor = System.Drawing.Color.DimGray
        Me.lblOpen.Location = New System.Drawing.Point(867, 18)
        Me.lblOpen.Name = "lblOpen"
        Me.lblOpen.Size = New System.Drawing.Size(408, 13)
        Me.lblOpen.TabIndex = 23
        Me.lblOpen.Text = "Öffnen Sie eine Forderungsaufstellung durch Doppelklick auf den Eintrag in der Li" &
    "ste."
        Me.ToolTip1.SetToolTip(Me.lblOpen, "Öffnen Sie eine Forderungsaufstellung durch Doppelklick auf den Eintrag in der Li" &
        "ste.")
        '
        'txtSummeVorliegendeForderungen
        '
        Me.txtSummeVorliegendeForderungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeVorliegendeForderungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeVorliegendeForderungen.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeVorliegendeForderungen.Location = New System.Drawing.Point(728, 28)
        Me.txtSummeVorliegendeForderungen.Name = "txtSummeVorliegendeForderungen"
        Me.txtSummeVorliegendeForderungen.ReadOnly = True
        Me.txtSummeVorliegendeForderungen.Size = New System.Drawing.Size(125, 20)
        Me.txtSummeVorliegendeForderungen.TabIndex = 37
        Me.txtSummeVorliegendeForderungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeVorliegendeForderungen, "Summe der vorliegenden Forderungen aller angezeigten Forderungsaufstellungen.")
        '
        'Label12
        '
        Me.Label12.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(631, 32)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(69, 13)
        Me.Label12.TabIndex = 36
        Me.Label12.Text = "vorl. Forderg."
        '
        'txtSummeVorliegendeZahlungen
        '
        Me.txtSummeVorliegendeZahlungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeVorliegendeZahlungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeVorliegendeZahlungen.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeVorliegendeZahlungen.Location = New System.Drawing.Point(728, 6)
        Me.txtSummeVorliegendeZahlungen.Name = "txtSummeVorliegendeZahlungen"
        Me.txtSummeVorliegendeZahlungen.ReadOnly = True
        Me.txtSummeVorliegendeZahlungen.Size = New System.Drawing.Size(125, 20)
        Me.txtSummeVorliegendeZahlungen.TabIndex = 35
        Me.txtSummeVorliegendeZahlungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeVorliegendeZahlungen, "Summe der vorliegenden Zahlungen aller angezeigten Forderungsaufstellungen.")
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(631, 10)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(81, 13)
        Me.Label11.TabIndex = 34
        Me.Label11.Text = "vorl. Zahlungen"
        '
        'txtSummeZahlungen
        '
        Me.txtSummeZahlungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeZahlungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeZahlungen.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeZahlungen.Location = New System.Drawing.Point(289, 6)
        Me.txtSummeZahlungen.Name = "txtSummeZahlungen"
        Me.txtSummeZahlungen.ReadOnly = True
        Me.txtSummeZahlungen.Size = New System.Drawing.Size(120, 20)
        Me.txtSummeZahlungen.TabIndex = 33
        Me.txtSummeZahlungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeZahlungen, "Summe der Zahlungen aller angezeigten Forderungsaufstellungen.")
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(210, 10)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(58, 13)
        Me.Label10.TabIndex = 32
        Me.Label10.Text = "Zahlungen"
        '
        'txtSummeZinsen
        '
        Me.txtSummeZinsen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeZinsen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeZinsen.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeZinsen.Location = New System.Drawing.Point(493, 28)
        Me.txtSummeZinsen.Name = "txtSummeZinsen"
        Me.txtSummeZinsen.ReadOnly = True
        Me.txtSummeZinsen.Size = New System.Drawing.Size(128, 20)
        Me.txtSummeZinsen.TabIndex = 31
        Me.txtSummeZinsen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeZinsen, "Summe der Zinsen aller angezeigten Forderungsaufstellungen.")
        '
        'Label9
        '
        Me.Label9.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label9.Location = New System.Drawing.Point(437, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(39, 13)
        Me.Label9.TabIndex = 30
        Me.Label9.Text = "Zinsen"
        '
        'txtSummeKosten
        '
        Me.txtSummeKosten.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeKosten.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeKosten.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeKosten.Location = New System.Drawing.Point(493, 6)
        Me.txtSummeKosten.Name = "txtSummeKosten"
        Me.txtSummeKosten.ReadOnly = True
        Me.txtSummeKosten.Size = New System.Drawing.Size(128, 20)
        Me.txtSummeKosten.TabIndex = 29
        Me.txtSummeKosten.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeKosten, "Summe der Kosten aller angezeigten Forderungsaufstellungen.")
        '
        'Label8
        '
        Me.Label8.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(437, 10)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(40, 13)
        Me.Label8.TabIndex = 28
        Me.Label8.Text = "Kosten"
        '
        'txtSummeForderungen
        '
        Me.txtSummeForderungen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeForderungen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeForderungen.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeForderungen.Location = New System.Drawing.Point(289, 28)
        Me.txtSummeForderungen.Name = "txtSummeForderungen"
        Me.txtSummeForderungen.ReadOnly = True
        Me.txtSummeForderungen.Size = New System.Drawing.Size(120, 20)
        Me.txtSummeForderungen.TabIndex = 27
        Me.txtSummeForderungen.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeForderungen, "Summe der Forderungen aller angezeigten Forderungsaufstellungen.")
        '
        'Label7
        '
        Me.Label7.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label7.Location = New System.Drawing.Point(210, 32)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(67, 13)
        Me.Label7.TabIndex = 26
        Me.Label7.Text = "Forderungen"
        '
        'txtSummeRestschuld
        '
        Me.txtSummeRestschuld.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.txtSummeRestschuld.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtSummeRestschuld.ForeColor = System.Drawing.Color.Navy
        Me.txtSummeRestschuld.Location = New System.Drawing.Point(70, 6)
        Me.txtSummeRestschuld.Name = "txtSummeRestschuld"
        Me.txtSummeRestschuld.ReadOnly = True
        Me.txtSummeRestschuld.Size = New System.Drawing.Size(119, 20)
        Me.txtSummeRestschuld.TabIndex = 25
        Me.txtSummeRestschuld.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtSummeRestschuld, "Summe der Restschulden aller angezeigten Forderungsaufstellungen.")
        '
        'Label4
        '
        Me.Label4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label4.Location = New System.Drawing.Point(4, 10)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 24
        Me.Label4.Text = "Restschuld"
        '
        'dxGridControlFiles
        '
        Me.dxGridControlFiles.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.dxGridControlFiles.ContextMenuStrip = Me.cmsFM
        Me.dxGridControlFiles.Location = New System.Drawing.Point(0, 0)
        Me.dxGridControlFiles.MainView = Me.dxGridViewFiles
        Me.dxGridControlFiles.Name = "dxGridControlFiles"
        Me.dxGridControlFiles.Size = New System.Drawing.Size(1399, 276)
        Me.dxGridControlFiles.TabIndex = 37
        Me.dxGridControlFiles.ToolTipController = Me.ToolTipController1
        Me.dxGridControlFiles.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dxGridViewFiles})
        '
        'dxGridViewFiles
        '
        Me.dxGridViewFiles.Appearance.Empty.BackColor = System.Drawing.Color.White
        Me.dxGridViewFiles.Appearance.Empty.BackColor2 = System.Drawing.Color.White
        Me.dxGridViewFiles.Appearance.Empty.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.EvenRow.BackColor = System.Drawing.Color.Azure
        Me.dxGridViewFiles.Appearance.EvenRow.BackColor2 = System.Drawing.Color.Azure
        Me.dxGridViewFiles.Appearance.EvenRow.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.FocusedCell.BackColor = System.Drawing.SystemColors.Highlight
        Me.dxGridViewFiles.Appearance.FocusedCell.ForeColor = System.Drawing.Color.White
        Me.dxGridViewFiles.Appearance.FocusedCell.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.FocusedCell.Options.UseForeColor = True
        Me.dxGridViewFiles.Appearance.FocusedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dxGridViewFiles.Appearance.FocusedRow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dxGridViewFiles.Appearance.FocusedRow.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.FocusedRow.Options.UseForeColor = True
        Me.dxGridViewFiles.Appearance.HeaderPanel.Options.UseTextOptions = True
        Me.dxGridViewFiles.Appearance.HeaderPanel.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.dxGridViewFiles.Appearance.HideSelectionRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dxGridViewFiles.Appearance.HideSelectionRow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dxGridViewFiles.Appearance.HideSelectionRow.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.HideSelectionRow.Options.UseForeColor = True
        Me.dxGridViewFiles.Appearance.SelectedRow.BackColor = System.Drawing.Color.FromArgb(CType(CType(211, Byte), Integer), CType(CType(251, Byte), Integer), CType(CType(251, Byte), Integer))
        Me.dxGridViewFiles.Appearance.SelectedRow.ForeColor = System.Drawing.Color.RoyalBlue
        Me.dxGridViewFiles.Appearance.SelectedRow.Options.UseBackColor = True
        Me.dxGridViewFiles.Appearance.SelectedRow.Options.UseForeColor = True
        Me.dxGridViewFiles.AppearancePrint.EvenRow.BackColor = System.Drawing.Color.WhiteSmoke
        Me.dxGridViewFiles.AppearancePrint.EvenRow.Options.UseBackColor = True
        Me.dxGridViewFiles.AppearancePrint.OddRow.BackColor = System.Drawing.Color.White
        Me.dxGridViewFiles.AppearancePrint.OddRow.Options.UseBackColor = True
        Me.dxGridViewFiles.DetailHeight = 227
        Me.dxGridViewFiles.FixedLineWidth = 1
        Me.dxGridViewFiles.FocusRectStyle = DevExpress.XtraGrid.Views.Grid.DrawFocusRectStyle.[Default]
        Me.dxGridViewFiles.GridControl = Me.dxGridControlFiles
        Me.dxGridViewFiles.Name = "dxGridViewFiles"
        Me.dxGridViewFiles.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.dxGridViewFiles.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.dxGridViewFiles.OptionsPrint.AllowMultilineHeaders = True
        Me.dxGridViewFiles.OptionsPrint.EnableAppearanceEvenRow = True
        Me.dxGridViewFiles.OptionsPrint.EnableAppearanceOddRow = True
        Me.dxGridViewFiles.OptionsPrint.RtfPageFooter = resources.GetString("dxGridViewFiles.OptionsPrint.RtfPageFooter")
        Me.dxGridViewFiles.OptionsPrint.RtfPageHeader = resources.GetString("dxGridViewFiles.OptionsPrint.RtfPageHeader")
        Me.dxGridViewFiles.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.dxGridViewFiles.OptionsView.ColumnAutoWidth = False
        Me.dxGridViewFiles.OptionsView.ColumnHeaderAutoHeight = DevExpress.Utils.DefaultBoolean.[True]
        Me.dxGridViewFiles.OptionsView.EnableAppearanceEvenRow = True
        Me.dxGridViewFiles.OptionsView.EnableAppearanceOddRow = True
        Me.dxGridViewFiles.OptionsView.ShowFooter = True
        Me.dxGridViewFiles.OptionsView.ShowIndicator = False
        Me.dxGridViewFiles.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Panel3.ContextMenuStrip = Me.cmsPanels
        Me.Panel3.Controls.Add(Me.btnMinus7)
        Me.Panel3.Controls.Add(Me.btnAdd7)
        Me.Panel3.Controls.Add(Me.dtpWVL)
        Me.Panel3.Controls.Add(Me.btnWvlRemove)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Controls.Add(Me.btnWvlSetzen)
        Me.Panel3.Controls.Add(Me.picCloseZahlung)
        Me.Panel3.Controls.Add(Me.Panel4)
        Me.Panel3.Controls.Add(Me.Label13)
        Me.Panel3.Controls.Add(Me.txtZahlungText)
        Me.Panel3.Controls.Add(Me.btnZahlungseingangBuchen)
        Me.Panel3.Controls.Add(Me.Label6)
        Me.Panel3.Controls.Add(Me.txtBoxBetrag)
        Me.Panel3.Controls.Add(Me.Label5)
        Me.Panel3.Controls.Add(Me.dtpZahlung)
        Me.Panel3.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(1400, 49)
        Me.Panel3.TabIndex = 23
        '
        'btnMinus7
        '
        Me.btnMinus7.FlatAppearance.BorderSize = 0
        Me.btnMinus7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnMinus7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnMinus7.Image = My.Resources.Resources.remove_16x16
        Me.btnMinus7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnMinus7.Location = New System.Drawing.Point(870, 24)
        Me.btnMinus7.Name = "btnMinus7"
        Me.btnMinus7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnMinus7.Size = New System.Drawing.Size(76, 22)
        Me.btnMinus7.TabIndex = 36
        Me.btnMinus7.Tag = "-7"
        Me.btnMinus7.Text = "- 7 Tg."
        Me.btnMinus7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnMinus7, "Wiedervorlage eine Woche früher setzen.")
        Me.btnMinus7.UseVisualStyleBackColor = True
        '
        'btnAdd7
        '
        Me.btnAdd7.FlatAppearance.BorderSize = 0
        Me.btnAdd7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnAdd7.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnAdd7.Image = My.Resources.Resources.Add_16x16
        Me.btnAdd7.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAdd7.Location = New System.Drawing.Point(948, 24)
        Me.btnAdd7.Name = "btnAdd7"
        Me.btnAdd7.Padding = New System.Windows.Forms.Padding(0, 0, 3, 0)
        Me.btnAdd7.Size = New System.Drawing.Size(76, 22)
        Me.btnAdd7.TabIndex = 35
        Me.btnAdd7.Tag = "7"
        Me.btnAdd7.Text = "+ 7 Tg."
        Me.btnAdd7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAdd7, "Wiedervorlage eine Woche später setzen")
        Me.btnAdd7.UseVisualStyleBackColor = True
        '
        'dtpWVL
        '
        Me.dtpWVL.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpWVL.Location = New System.Drawing.Point(913, 3)
        Me.dtpWVL.Name = "dtpWVL"
        Me.dtpWVL.ShowCheckBox = True
        Me.dtpWVL.Size = New System.Drawing.Size(111, 20)
        Me.dtpWVL.TabIndex = 32
        '
        'btnWvlRemove
        '
        Me.btnWvlRemove.FlatAppearance.BorderSize = 0
        Me.btnWvlRemove.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWvlRemove.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnWvlRemove.Image = My.Resources.Resources.Cancel_16x16
        Me.btnWvlRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWvlRemove.Location = New System.Drawing.Point(1026, 24)
        Me.btnWvlRemove.Name = "btnWvlRemove"
        Me.btnWvlRemove.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnWvlRemove.Size = New System.Drawing.Size(112, 22)
        Me.btnWvlRemove.TabIndex = 34
        Me.btnWvlRemove.Text = "Entf."
        Me.ToolTip1.SetToolTip(Me.btnWvlRemove, "Entfernen Sie hiermit das Wiedervorlagdatum für diese Forderungsaufstellung!")
        Me.btnWvlRemove.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label3.Location = New System.Drawing.Point(870, 5)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(37, 16)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "WVL"
        Me.ToolTip1.SetToolTip(Me.Label3, "Wiedervorlage für diese Forderungsaufstellung")
        '
        'btnWvlSetzen
        '
        Me.btnWvlSetzen.FlatAppearance.BorderSize = 0
        Me.btnWvlSetzen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.btnWvlSetzen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnWvlSetzen.Image = My.Resources.Resources.calendar_16
        Me.btnWvlSetzen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnWvlSetzen.Location = New System.Drawing.Point(1026, 3)
        Me.btnWvlSetzen.Name = "btnWvlSetzen"
        Me.btnWvlSetzen.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnWvlSetzen.Size = New System.Drawing.Size(112, 21)
        Me.btnWvlSetzen.TabIndex = 33
        Me.btnWvlSetzen.Text = "&WVL setzen"
        Me.btnWvlSetzen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnWvlSetzen, "Setzen Sie hiermit das Wiedervorlagdatum für diese Forderungsaufstellung!")
        Me.btnWvlSetzen.UseVisualStyleBackColor = True
        '
        'picCloseZahlung
        '
        Me.picCloseZahlung.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCloseZahlung.Image = My.Resources.Resources.close_click
        Me.picCloseZahlung.Location = New System.Drawing.Point(1364, 0)
        Me.picCloseZahlung.Name = "picCloseZahlung"
        Me.picCloseZahlung.Size = New System.Drawing.Size(36, 16)
        Me.picCloseZahlung.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCloseZahlung.TabIndex = 30
        Me.picCloseZahlung.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCloseZahlung, "Bereich ""Zahlungseingang buchen"" schließen.")
        Me.picCloseZahlung.Visible = False
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label15)
        Me.Panel4.Controls.Add(Me.Label14)
        Me.Panel4.Controls.Add(Me.lblRest)
        Me.Panel4.Controls.Add(Me.lblAZ)
        Me.Panel4.Controls.Add(Me.lblSchuldner)
        Me.Panel4.Controls.Add(Me.lblGläubiger)
        Me.Panel4.Location = New System.Drawing.Point(0, 0)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(285, 46)
        Me.Panel4.TabIndex = 25
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(120, 27)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(32, 13)
        Me.Label15.TabIndex = 5
        Me.Label15.Text = "Rest:"
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(120, 7)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(24, 13)
        Me.Label14.TabIndex = 4
        Me.Label14.Text = "AZ:"
        '
        'lblRest
        '
        Me.lblRest.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblRest.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRest.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblRest.Location = New System.Drawing.Point(146, 27)
        Me.lblRest.Name = "lblRest"
        Me.lblRest.Size = New System.Drawing.Size(120, 15)
        Me.lblRest.TabIndex = 3
        Me.lblRest.Text = "lblRest"
        Me.lblRest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblAZ
        '
        Me.lblAZ.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblAZ.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAZ.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblAZ.Location = New System.Drawing.Point(146, 7)
        Me.lblAZ.Name = "lblAZ"
        Me.lblAZ.Size = New System.Drawing.Size(120, 16)
        Me.lblAZ.TabIndex = 2
        Me.lblAZ.Text = "lblAZ"
        Me.lblAZ.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblSchuldner
        '
        Me.lblSchuldner.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblSchuldner.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSchuldner.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblSchuldner.Location = New System.Drawing.Point(8, 27)
        Me.lblSchuldner.Name = "lblSchuldner"
        Me.lblSchuldner.Size = New System.Drawing.Size(108, 15)
        Me.lblSchuldner.TabIndex = 1
        Me.lblSchuldner.Text = "lblSchuldner"
        '
        'lblGläubiger
        '
        Me.lblGläubiger.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblGläubiger.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGläubiger.ForeColor = System.Drawing.Color.FromArgb(CType(CType(243, Byte), Integer), CType(CType(248, Byte), Integer), CType(CType(248, Byte), Integer))
        Me.lblGläubiger.Location = New System.Drawing.Point(8, 7)
        Me.lblGläubiger.Name = "lblGläubiger"
        Me.lblGläubiger.Size = New System.Drawing.Size(108, 16)
        Me.lblGläubiger.TabIndex = 0
        Me.lblGläubiger.Text = "lblGläubiger"
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label13.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label13.Location = New System.Drawing.Point(631, 5)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(34, 16)
        Me.Label13.TabIndex = 27
        Me.Label13.Text = "Text"
        '
        'txtZahlungText
        '
        Me.txtZahlungText.Location = New System.Drawing.Point(671, 3)
        Me.txtZahlungText.Name = "txtZahlungText"
        Me.txtZahlungText.Size = New System.Drawing.Size(182, 20)
        Me.txtZahlungText.TabIndex = 28
        Me.txtZahlungText.Text = "Zahlung"
        Me.ToolTip1.SetToolTip(Me.txtZahlungText, resources.GetString("txtZahlungText.ToolTip"))
        '
        'btnZahlungseingangBuchen
        '
        Me.btnZahlungseingangBuchen.FlatAppearance.BorderSize = 0
        Me.btnZahlungseingangBuchen.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnZahlungseingangBuchen.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnZahlungseingangBuchen.Image = My.Resources.Resources.accept16
        Me.btnZahlungseingangBuchen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnZahlungseingangBuchen.Location = New System.Drawing.Point(634, 24)
        Me.btnZahlungseingangBuchen.Name = "btnZahlungseingangBuchen"
        Me.btnZahlungseingangBuchen.Padding = New System.Windows.Forms.Padding(0, 0, 12, 0)
        Me.btnZahlungseingangBuchen.Size = New System.Drawing.Size(219, 22)
        Me.btnZahlungseingangBuchen.TabIndex = 29
        Me.btnZahlungseingangBuchen.Text = "&Zahlungs-Eingang buchen"
        Me.ToolTip1.SetToolTip(Me.btnZahlungseingangBuchen, "Buchen Sie hiermit eine Zahlung auf die aktuelle Forderungsaufstellung.")
        Me.btnZahlungseingangBuchen.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(365, 27)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(48, 16)
        Me.Label6.TabIndex = 25
        Me.Label6.Text = "Betrag"
        '
        'txtBoxBetrag
        '
        Me.txtBoxBetrag.Location = New System.Drawing.Point(493, 25)
        Me.txtBoxBetrag.Name = "txtBoxBetrag"
        Me.txtBoxBetrag.Size = New System.Drawing.Size(106, 20)
        Me.txtBoxBetrag.TabIndex = 26
        Me.txtBoxBetrag.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTip1.SetToolTip(Me.txtBoxBetrag, resources.GetString("txtBoxBetrag.ToolTip"))
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label5.Location = New System.Drawing.Point(365, 5)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(112, 16)
        Me.Label5.TabIndex = 23
        Me.Label5.Text = "Zahlungseingang"
        '
        'dtpZahlung
        '
        Me.dtpZahlung.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpZahlung.Location = New System.Drawing.Point(493, 3)
        Me.dtpZahlung.Name = "dtpZahlung"
        Me.dtpZahlung.Size = New System.Drawing.Size(106, 20)
        Me.dtpZahlung.TabIndex = 24
        Me.ToolTip1.SetToolTip(Me.dtpZahlung, "Wählen Sie hier das Datum für die zu verbuchende Zahlung aus!")
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.Panel5.Controls.Add(Me.toggleSimulateDate)
        Me.Panel5.Controls.Add(Me.lblSimulationOnOff)
        Me.Panel5.Controls.Add(Me.dtpSimulationDate)
        Me.Panel5.Controls.Add(Me.btnSimulateDate)
        Me.Panel5.Controls.Add(Me.btnSelectAll)
        Me.Panel5.Controls.Add(Me.btnClearFilter)
        Me.Panel5.Controls.Add(Me.btnSelectNone)
        Me.Panel5.Controls.Add(Me.Label18)
        Me.Panel5.Controls.Add(Me.btnSelectSwap)
        Me.Panel5.Controls.Add(Me.txtSearchSchuldner)
        Me.Panel5.Controls.Add(Me.Label2)
        Me.Panel5.Controls.Add(Me.Label19)
        Me.Panel5.Controls.Add(Me.cboFilter)
        Me.Panel5.Controls.Add(Me.txtSearchGläubiger)
        Me.Panel5.Controls.Add(Me.txtSearchAktenzeichen)
        Me.Panel5.Controls.Add(Me.Label20)
        Me.Panel5.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel5.Location = New System.Drawing.Point(0, 0)
        Me.Panel5.Margin = New System.Windows.Forms.Padding(2)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(1400, 41)
        Me.Panel5.TabIndex = 39
        '
        'toggleSimulateDate
        '
        Me.toggleSimulateDate.Location = New System.Drawing.Point(1321, 14)
        Me.toggleSimulateDate.Name = "toggleSimulateDate"
        Me.toggleSimulateDate.Properties.Appearance.ForeColor = System.Drawing.Color.Black
        Me.toggleSimulateDate.Properties.Appearance.Options.UseForeColor = True
        Me.toggleSimulateDate.Properties.OffText = "Aus"
        Me.toggleSimulateDate.Properties.OnText = "An"
        Me.toggleSimulateDate.Size = New System.Drawing.Size(76, 18)
        Me.toggleSimulateDate.TabIndex = 39
        '
        'lblSimulationOnOff
        '
        Me.lblSimulationOnOff.AutoSize = True
        Me.lblSimulationOnOff.Location = New System.Drawing.Point(1332, 15)
        Me.lblSimulationOnOff.Name = "lblSimulationOnOff"
        Me.lblSimulationOnOff.Size = New System.Drawing.Size(27, 13)
        Me.lblSimulationOnOff.TabIndex = 38
        Me.lblSimulationOnOff.Text = "OFF"
        Me.lblSimulationOnOff.Visible = False
        '
        'dtpSimulationDate
        '
        Me.dtpSimulationDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.dtpSimulationDate.Location = New System.Drawing.Point(1216, 12)
        Me.dtpSimulationDate.Name = "dtpSimulationDate"
        Me.dtpSimulationDate.Size = New System.Drawing.Size(99, 20)
        Me.dtpSimulationDate.TabIndex = 37
        Me.ToolTip1.SetToolTip(Me.dtpSimulationDate, "Wählen Sie hier das Datum für die simulierte Berechnung der Forderungsaufstellung" &
        "en aus (nur in der Vergangenheit)!")
        '
        'btnSimulateDate
        '
        Me.btnSimulateDate.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnSimulateDate.Appearance.Options.UseForeColor = True
        Me.btnSimulateDate.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSimulateDate.ContextMenuStrip = Me.cmsFM
        Me.btnSimulateDate.ImageOptions.Image = CType(resources.GetObject("btnSimulateDate.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSimulateDate.Location = New System.Drawing.Point(1036, 3)
        Me.btnSimulateDate.Name = "btnSimulateDate"
        Me.btnSimulateDate.Size = New System.Drawing.Size(171, 36)
        Me.btnSimulateDate.TabIndex = 36
        Me.btnSimulateDate.Text = "Berechnung nur bis Datum"
        Me.btnSimulateDate.ToolTip = "Liste erneut laden"
        Me.ToolTip1.SetToolTip(Me.btnSimulateDate, "Klicken Sie hier, wenn sie das Datum geändert haben während der Schalten auf ""AN""" &
        " steht.")
        Me.btnSimulateDate.ToolTipTitle = "Liste drucken (PDF erzeugen)"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.FlatAppearance.BorderSize = 0
        Me.btnSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectAll.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnSelectAll.Location = New System.Drawing.Point(3, 10)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(56, 23)
        Me.btnSelectAll.TabIndex = 24
        Me.btnSelectAll.Text = "[X] Alle"
        Me.ToolTip1.SetToolTip(Me.btnSelectAll, "Markiert alle angezeigten Forderungsaufstellungen.")
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnClearFilter
        '
        Me.btnClearFilter.FlatAppearance.BorderSize = 0
        Me.btnClearFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnClearFilter.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnClearFilter.Image = My.Resources.Resources.delete_16
        Me.btnClearFilter.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnClearFilter.Location = New System.Drawing.Point(862, 15)
        Me.btnClearFilter.Name = "btnClearFilter"
        Me.btnClearFilter.Size = New System.Drawing.Size(136, 19)
        Me.btnClearFilter.TabIndex = 35
        Me.btnClearFilter.Text = "Suchbegriffe &löschen"
        Me.btnClearFilter.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnClearFilter, "Entfernt die Suchbegriffe aus den Such-Feldern und setzt die Filterung in der Lis" &
        "te neu.")
        Me.btnClearFilter.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.FlatAppearance.BorderSize = 0
        Me.btnSelectNone.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectNone.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnSelectNone.Location = New System.Drawing.Point(60, 10)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(62, 23)
        Me.btnSelectNone.TabIndex = 25
        Me.btnSelectNone.Text = "[  ] Keine"
        Me.ToolTip1.SetToolTip(Me.btnSelectNone, "Entfernt alle Markierungen der angezeigten Forderungsaufstellungen.")
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label18.Location = New System.Drawing.Point(626, 2)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(55, 13)
        Me.Label18.TabIndex = 31
        Me.Label18.Text = "Schuldner"
        '
        'btnSelectSwap
        '
        Me.btnSelectSwap.FlatAppearance.BorderSize = 0
        Me.btnSelectSwap.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSelectSwap.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.btnSelectSwap.Location = New System.Drawing.Point(123, 10)
        Me.btnSelectSwap.Name = "btnSelectSwap"
        Me.btnSelectSwap.Size = New System.Drawing.Size(122, 23)
        Me.btnSelectSwap.TabIndex = 26
        Me.btnSelectSwap.Text = "[X] <=> [  ]   umkehren"
        Me.ToolTip1.SetToolTip(Me.btnSelectSwap, "Kehrt bei allen angezeigten Forderungsaufstellungen den Markierungs-Status um.")
        Me.btnSelectSwap.UseVisualStyleBackColor = True
        '
        'txtSearchSchuldner
        '
        Me.txtSearchSchuldner.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSearchSchuldner.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearchSchuldner.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchSchuldner.Location = New System.Drawing.Point(626, 16)
        Me.txtSearchSchuldner.Name = "txtSearchSchuldner"
        Me.txtSearchSchuldner.Size = New System.Drawing.Size(127, 20)
        Me.txtSearchSchuldner.TabIndex = 32
        Me.ToolTip1.SetToolTip(Me.txtSearchSchuldner, "Geben Sie hier einen Suchbegriff ein und drücken Sie RETURN. Alsbald wird die Lis" &
        "te entsprechend gefiltert.")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(250, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(29, 13)
        Me.Label2.TabIndex = 27
        Me.Label2.Text = "Filter"
        '
        'Label19
        '
        Me.Label19.AutoSize = True
        Me.Label19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label19.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label19.Location = New System.Drawing.Point(499, 2)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(52, 13)
        Me.Label19.TabIndex = 29
        Me.Label19.Text = "&Gläubiger"
        '
        'cboFilter
        '
        Me.cboFilter.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.cboFilter.FormattingEnabled = True
        Me.cboFilter.Items.AddRange(New Object() {"Alle Forderungsaufstellungen", "Markierte", "Nicht-Markierte", "Offenen Forderungen", "Vorliegende Zahlungen / fällige Raten", "Vorliegende Forderungen (z.B. Mieten)", "Zahlungseingänge überhaupt", "Zahlungseingänge seit letztem Monat", "Zahlungseingänge im letzten Monat", "Zahlungseingänge in diesem Monat", "Ohne jegliche Zahlungseingänge", "Ohne Zahlungseingänge seit letztem Monat", "Ohne Zahlungseingänge im letzten Monat", "Ohne Zahlungseingänge in diesem Monat"})
        Me.cboFilter.Location = New System.Drawing.Point(251, 15)
        Me.cboFilter.Name = "cboFilter"
        Me.cboFilter.Size = New System.Drawing.Size(243, 21)
        Me.cboFilter.TabIndex = 28
        Me.ToolTip1.SetToolTip(Me.cboFilter, "Wählen Sie hiermit die Basis-Filterung der Liste aus.")
        '
        'txtSearchGläubiger
        '
        Me.txtSearchGläubiger.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSearchGläubiger.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearchGläubiger.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchGläubiger.Location = New System.Drawing.Point(499, 16)
        Me.txtSearchGläubiger.Name = "txtSearchGläubiger"
        Me.txtSearchGläubiger.Size = New System.Drawing.Size(124, 20)
        Me.txtSearchGläubiger.TabIndex = 30
        Me.ToolTip1.SetToolTip(Me.txtSearchGläubiger, "Geben Sie hier einen Suchbegriff ein und drücken Sie RETURN. Alsbald wird die Lis" &
        "te entsprechend gefiltert.")
        '
        'txtSearchAktenzeichen
        '
        Me.txtSearchAktenzeichen.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.txtSearchAktenzeichen.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.txtSearchAktenzeichen.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtSearchAktenzeichen.Location = New System.Drawing.Point(756, 16)
        Me.txtSearchAktenzeichen.Name = "txtSearchAktenzeichen"
        Me.txtSearchAktenzeichen.Size = New System.Drawing.Size(97, 20)
        Me.txtSearchAktenzeichen.TabIndex = 34
        Me.ToolTip1.SetToolTip(Me.txtSearchAktenzeichen, "Geben Sie hier einen Suchbegriff ein und drücken Sie RETURN. Alsbald wird die Lis" &
        "te entsprechend gefiltert.")
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label20.Location = New System.Drawing.Point(756, 2)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(21, 13)
        Me.Label20.TabIndex = 33
        Me.Label20.Text = "AZ"
        '
        'chkIE
        '
        Me.chkIE.AutoSize = True
        Me.chkIE.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.chkIE.Location = New System.Drawing.Point(642, 20)
        Me.chkIE.Name = "chkIE"
        Me.chkIE.Size = New System.Drawing.Size(326, 17)
        Me.chkIE.TabIndex = 25
        Me.chkIE.Text = "Internet-Explorer zum Öffnen der Videos (Webseite)  verwenden"
        Me.ToolTip1.SetToolTip(Me.chkIE, "Sollten die Videos z.B. im Firefox nicht starten, so wählen Sie bitte ""Internet-" &
        "Explorer zum Öffnen der Videos (Webseite) verwenden""")
        Me.chkIE.UseVisualStyleBackColor = True
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(11, Byte), Integer), CType(CType(79, Byte), Integer), CType(CType(79, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(996, 22)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(458, 13)
        Me.Label16.TabIndex = 24
        Me.Label16.Text = "Sollten die Videos im Firefox Browser nicht starten, so verwenden Sie bitte den I" &
    "nternet Explorer!"
        '
        'picCloseVideos
        '
        Me.picCloseVideos.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCloseVideos.Image = My.Resources.Resources.close_click
        Me.picCloseVideos.Location = New System.Drawing.Point(1364, 0)
        Me.picCloseVideos.Name = "picCloseVideos"
        Me.picCloseVideos.Size = New System.Drawing.Size(36, 16)
        Me.picCloseVideos.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCloseVideos.TabIndex = 23
        Me.picCloseVideos.TabStop = False
        Me.ToolTip1.SetToolTip(Me.picCloseVideos, "Bereich ""Videos"" schließen.")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(166, Byte), Integer), CType(CType(70, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(38, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(215, 13)
        Me.Label1.TabIndex = 22
        Me.Label1.Text = "Videos zur Forderungsaufstellung im Internet"
        '
        'LinkLabel2
        '
        Me.LinkLabel2.AutoSize = True
        Me.LinkLabel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel2.Location = New System.Drawing.Point(490, 20)
        Me.LinkLabel2.Name = "LinkLabel2"
        Me.LinkLabel2.Size = New System.Drawing.Size(149, 16)
        Me.LinkLabel2.TabIndex = 21
        Me.LinkLabel2.TabStop = True
        Me.LinkLabel2.Text = "Schnell-Start (ca. 7 min.)"
        Me.ToolTip1.SetToolTip(Me.LinkLabel2, resources.GetString("LinkLabel2.ToolTip"))
        '
        'LinkLabel1
        '
        Me.LinkLabel1.AutoSize = True
        Me.LinkLabel1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel1.Location = New System.Drawing.Point(210, 20)
        Me.LinkLabel1.Name = "LinkLabel1"
        Me.LinkLabel1.Size = New System.Drawing.Size(218, 16)
        Me.LinkLabel1.TabIndex = 20
        Me.LinkLabel1.TabStop = True
        Me.LinkLabel1.Text = "Ausführliche Einführung (ca. 20 min.)"
        Me.ToolTip1.SetToolTip(Me.LinkLabel1, resources.GetString("LinkLabel1.ToolTip"))
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = My.Resources.Resources.VideoContent_32x32
        Me.PictureBox2.Location = New System.Drawing.Point(0, 2)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(32, 32)
        Me.PictureBox2.TabIndex = 26
        Me.PictureBox2.TabStop = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem
        '
        Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.Image = My.Resources.Resources.Add_32x32
        Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.Name = "RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem"
        Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.Size = New System.Drawing.Size(453, 26)
        Me.RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.Text = "Regelmäßige Buchung hinzufügen/entfernen zu/von allen Sichtbaren..."
        '
        'UcPanelNewPremium
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.ContextMenuStrip = Me.cmsPanels
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "UcPanelNewPremium"
        Me.Size = New System.Drawing.Size(1400, 641)
        Me.cmsFM.ResumeLayout(False)
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.cmsCache.ResumeLayout(False)
        Me.cmsFolders.ResumeLayout(False)
        Me.cmsMahnschreiben.ResumeLayout(False)
        CType(Me.SeparatorControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelFMListe.ResumeLayout(False)
        Me.SplitContainer3.Panel1.ResumeLayout(False)
        Me.SplitContainer3.Panel2.ResumeLayout(False)
        Me.SplitContainer3.Panel2.PerformLayout()
        CType(Me.SplitContainer3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer3.ResumeLayout(False)
        Me.cmsPanels.ResumeLayout(False)
        Me.SplitContainer2.Panel1.ResumeLayout(False)
        Me.SplitContainer2.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer2.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.picCloseSums, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dxGridControlFiles, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dxGridViewFiles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel3.ResumeLayout(False)
        Me.Panel3.PerformLayout()
        CType(Me.picCloseZahlung, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel4.ResumeLayout(False)
        Me.Panel4.PerformLayout()
        Me.Panel5.ResumeLayout(False)
        Me.Panel5.PerformLayout()
        CType(Me.toggleSimulateDate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picCloseVideos, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
