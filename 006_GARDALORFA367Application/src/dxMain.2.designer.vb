Imports DevExpress.XtraBars
Imports DevExpress.XtraBars.FluentDesignSystem
Imports DevExpress.XtraBars.Ribbon
Partial Class dxMain
    Inherits DevExpress.XtraBars.FluentDesignSystem.FluentDesignForm

    'Hinweis: Die folgende Prozedur ist für den Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxMain))
        Me.FluentDesignFormContainer1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormContainer()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MenuDateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiNeuToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU1ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU2ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU3ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU4ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU5ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU6ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU7ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU8ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MRU9ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem22 = New System.Windows.Forms.ToolStripSeparator()
        Me.ListeLöscheToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BeispielÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem20 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDateiSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiSpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopieSpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDruckPdfToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DruckenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiOrgAniceToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem19 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem13 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem14 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDateiSchließenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDateiBeendenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JournalbuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenNeueToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZahlungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZahlungAufHauptforderungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForderungsänderungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GerichtsvolzieherkostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZVGebührenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GerichtskostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EMAGebührToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FestgesetzteKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SonstigeunverzinslicheKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsänderungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinstitulierungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsverjährungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsenBisHeuteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomatisierteÄnderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem16 = New System.Windows.Forms.ToolStripSeparator()
        Me.RegelmäßigeBuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenGläubigerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenSchuldnerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenImFormularBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem18 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDatenFENVODORDatenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuDatenZinsmethodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HauptforderungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFÜberBasiszins5ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFÜberBasiszins8ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerzinslicheKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FKÜberBasiszins5ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FKÜberBasiszins8ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuDatenZinstageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinstageActAct365ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Zinstage360ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem21 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktenVerzeichnisToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktePfadToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorliegendeZinsänderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtInfosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtDokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem15 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem35 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuAnsichtJournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtForderungsKontenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtZinsverjährungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuExtrasToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasiszinssätzeImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinstagGrundeinstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator()
        Me.AufUpdatesPrüfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem17 = New System.Windows.Forms.ToolStripSeparator()
        Me.OptionenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AnwaltsdatenSpeicherortToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VorlagenMahnschreibenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KonfigurationToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TrennStrich2ToolStripMenuItem = New System.Windows.Forms.ToolStripSeparator()
        Me.AutomatisierteÄnderungenImJournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NeuberechnenDebuggingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TemporäreBuchungWiederEinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem24 = New System.Windows.Forms.ToolStripSeparator()
        Me.LizenzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenznummerEintragenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WeitereVollversionBestellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestellseiteImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LizenzbedingungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmpfehlungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PerEMailToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FacebookToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBearbeitenAusschneidenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBearbeitenKopierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBearbeitenEinfügenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuBearbeitenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuBearbeitenSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleBuchungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleForderungsänderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleZahlungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleFestgesetztenKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleUnverzinslichenKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleZinsänderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator()
        Me.GesamterZeitraumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleInDiesemJahrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleImLetztenJahrToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleInDiesemMonatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AleImLetztenMonatToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NützlicheLinksImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GesetzestexteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GBGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem31 = New System.Windows.Forms.ToolStripSeparator()
        Me.ZinsenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem33 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BGBGesetzlZinssatzToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem34 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfosZuZinsenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsmethodenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem32 = New System.Windows.Forms.ToolStripSeparator()
        Me.InformationenZurSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Httpforderungsaufstellung367deToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHilfeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineFAQToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VideosTutorialsImInterneToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinssätzeNach247ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem23 = New System.Windows.Forms.ToolStripSeparator()
        Me.SupportmailSchreibenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DownloadseiteImInternetÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OnlineNachUpdatesSuchenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FernwartungStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamviewerQuickSupportLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamviewerImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AccordionControl1 = New DevExpress.XtraBars.Navigation.AccordionControl()
        Me.AccordionControlElement1 = New DevExpress.XtraBars.Navigation.AccordionControlElement()
        Me.FluentDesignFormControl1 = New DevExpress.XtraBars.FluentDesignSystem.FluentDesignFormControl()
        Me.BarManager1 = New DevExpress.XtraBars.BarManager(Me.components)
        Me.Bar1 = New DevExpress.XtraBars.Bar()
        Me.Bar2 = New DevExpress.XtraBars.Bar()
        Me.Bar3 = New DevExpress.XtraBars.Bar()
        Me.barDockControlTop = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlBottom = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlLeft = New DevExpress.XtraBars.BarDockControl()
        Me.barDockControlRight = New DevExpress.XtraBars.BarDockControl()
        Me.FluentDesignFormContainer1.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FluentDesignFormContainer1
        '
        Me.FluentDesignFormContainer1.Appearance.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.FluentDesignFormContainer1.Appearance.Options.UseBackColor = True
        Me.FluentDesignFormContainer1.Controls.Add(Me.MenuStrip1)
        Me.FluentDesignFormContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FluentDesignFormContainer1.Location = New System.Drawing.Point(40, 76)
        Me.FluentDesignFormContainer1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormContainer1.Name = "FluentDesignFormContainer1"
        Me.FluentDesignFormContainer1.Size = New System.Drawing.Size(887, 366)
        Me.FluentDesignFormContainer1.TabIndex = 0
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDateiToolStripMenuItem, Me.MenuBuchungenToolStripMenuItem, Me.MenuDatenToolStripMenuItem, Me.MenuAnsichtToolStripMenuItem, Me.MenuExtrasToolStripMenuItem, Me.EmpfehlungToolStripMenuItem, Me.MenuBearbeitenToolStripMenuItem, Me.FilterToolStripMenuItem, Me.NützlicheLinksImInternetToolStripMenuItem, Me.MenuHilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(887, 24)
        Me.MenuStrip1.TabIndex = 9
        Me.MenuStrip1.Text = "MenuStrip2"
        '
        'MenuDateiToolStripMenuItem
        '
        Me.MenuDateiToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDateiNeuToolStripMenuItem, Me.MenuDateiImportierenToolStripMenuItem, Me.MenuDateiÖffnenToolStripMenuItem, Me.MenuDateiZuletztGeöffnetToolStripMenuItem, Me.BeispielÖffnenToolStripMenuItem, Me.ToolStripMenuItem20, Me.MenuDateiSpeichernToolStripMenuItem, Me.MenuDateiSpeichernUnterToolStripMenuItem, Me.KopieSpeichernUnterToolStripMenuItem, Me.AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem, Me.MenuDateiExportierenToolStripMenuItem, Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem, Me.ToolStripMenuItem3, Me.MenuDruckPdfToolStripMenuItem, Me.DruckenToolStripMenuItem, Me.ToolStripMenuItem7, Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem, Me.MenuDateiOrgAniceToolStripMenuItem, Me.ToolStripMenuItem14, Me.MenuDateiSchließenToolStripMenuItem, Me.MenuDateiBeendenToolStripMenuItem})
        Me.MenuDateiToolStripMenuItem.Name = "MenuDateiToolStripMenuItem"
        Me.MenuDateiToolStripMenuItem.ShortcutKeyDisplayString = "D"
        Me.MenuDateiToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuDateiToolStripMenuItem.Size = New System.Drawing.Size(46, 22)
        Me.MenuDateiToolStripMenuItem.Text = "Datei"
        '
        'MenuDateiNeuToolStripMenuItem
        '
        Me.MenuDateiNeuToolStripMenuItem.Image = CType(resources.GetObject("MenuDateiNeuToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDateiNeuToolStripMenuItem.Name = "MenuDateiNeuToolStripMenuItem"
        Me.MenuDateiNeuToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiNeuToolStripMenuItem.Text = "&Neue Forderungsaufstellung"
        '
        'MenuDateiImportierenToolStripMenuItem
        '
        Me.MenuDateiImportierenToolStripMenuItem.Name = "MenuDateiImportierenToolStripMenuItem"
        Me.MenuDateiImportierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuDateiImportierenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiImportierenToolStripMenuItem.Text = "Neue Forderungsaufstellung aus Word-Format importieren..."
        '
        'MenuDateiÖffnenToolStripMenuItem
        '
        Me.MenuDateiÖffnenToolStripMenuItem.Image = CType(resources.GetObject("MenuDateiÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDateiÖffnenToolStripMenuItem.Name = "MenuDateiÖffnenToolStripMenuItem"
        Me.MenuDateiÖffnenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuDateiÖffnenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiÖffnenToolStripMenuItem.Text = "Ö&ffnen"
        '
        'MenuDateiZuletztGeöffnetToolStripMenuItem
        '
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MRU1ToolStripMenuItem, Me.MRU2ToolStripMenuItem, Me.MRU3ToolStripMenuItem, Me.MRU4ToolStripMenuItem, Me.MRU5ToolStripMenuItem, Me.MRU6ToolStripMenuItem, Me.MRU7ToolStripMenuItem, Me.MRU8ToolStripMenuItem, Me.MRU9ToolStripMenuItem, Me.ToolStripMenuItem22, Me.ListeLöscheToolStripMenuItem})
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.Image = CType(resources.GetObject("MenuDateiZuletztGeöffnetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.Name = "MenuDateiZuletztGeöffnetToolStripMenuItem"
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiZuletztGeöffnetToolStripMenuItem.Text = "Zuletzt geöffnet..."
        '
        'MRU1ToolStripMenuItem
        '
        Me.MRU1ToolStripMenuItem.Name = "MRU1ToolStripMenuItem"
        Me.MRU1ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D1), System.Windows.Forms.Keys)
        Me.MRU1ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU1ToolStripMenuItem.Text = "MRU1"
        Me.MRU1ToolStripMenuItem.Visible = False
        '
        'MRU2ToolStripMenuItem
        '
        Me.MRU2ToolStripMenuItem.Name = "MRU2ToolStripMenuItem"
        Me.MRU2ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D2), System.Windows.Forms.Keys)
        Me.MRU2ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU2ToolStripMenuItem.Text = "MRU2"
        Me.MRU2ToolStripMenuItem.Visible = False
        '
        'MRU3ToolStripMenuItem
        '
        Me.MRU3ToolStripMenuItem.Name = "MRU3ToolStripMenuItem"
        Me.MRU3ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D3), System.Windows.Forms.Keys)
        Me.MRU3ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU3ToolStripMenuItem.Text = "MRU3"
        Me.MRU3ToolStripMenuItem.Visible = False
        '
        'MRU4ToolStripMenuItem
        '
        Me.MRU4ToolStripMenuItem.Name = "MRU4ToolStripMenuItem"
        Me.MRU4ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D4), System.Windows.Forms.Keys)
        Me.MRU4ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU4ToolStripMenuItem.Text = "MRU4"
        Me.MRU4ToolStripMenuItem.Visible = False
        '
        'MRU5ToolStripMenuItem
        '
        Me.MRU5ToolStripMenuItem.Name = "MRU5ToolStripMenuItem"
        Me.MRU5ToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.MRU5ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU5ToolStripMenuItem.Text = "MRU5"
        Me.MRU5ToolStripMenuItem.Visible = False
        '
        'MRU6ToolStripMenuItem
        '
        Me.MRU6ToolStripMenuItem.Name = "MRU6ToolStripMenuItem"
        Me.MRU6ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D6), System.Windows.Forms.Keys)
        Me.MRU6ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU6ToolStripMenuItem.Text = "MRU6"
        Me.MRU6ToolStripMenuItem.Visible = False
        '
        'MRU7ToolStripMenuItem
        '
        Me.MRU7ToolStripMenuItem.Name = "MRU7ToolStripMenuItem"
        Me.MRU7ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D7), System.Windows.Forms.Keys)
        Me.MRU7ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU7ToolStripMenuItem.Text = "MRU7"
        Me.MRU7ToolStripMenuItem.Visible = False
        '
        'MRU8ToolStripMenuItem
        '
        Me.MRU8ToolStripMenuItem.Name = "MRU8ToolStripMenuItem"
        Me.MRU8ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D8), System.Windows.Forms.Keys)
        Me.MRU8ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU8ToolStripMenuItem.Text = "MRU8"
        Me.MRU8ToolStripMenuItem.Visible = False
        '
        'MRU9ToolStripMenuItem
        '
        Me.MRU9ToolStripMenuItem.Name = "MRU9ToolStripMenuItem"
        Me.MRU9ToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D9), System.Windows.Forms.Keys)
        Me.MRU9ToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.MRU9ToolStripMenuItem.Text = "MRU9"
        Me.MRU9ToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem22
        '
        Me.ToolStripMenuItem22.Name = "ToolStripMenuItem22"
        Me.ToolStripMenuItem22.Size = New System.Drawing.Size(228, 6)
        '
        'ListeLöscheToolStripMenuItem
        '
        Me.ListeLöscheToolStripMenuItem.Name = "ListeLöscheToolStripMenuItem"
        Me.ListeLöscheToolStripMenuItem.Size = New System.Drawing.Size(231, 22)
        Me.ListeLöscheToolStripMenuItem.Text = "Liste löschen"
        '
        'BeispielÖffnenToolStripMenuItem
        '
        Me.BeispielÖffnenToolStripMenuItem.Image = CType(resources.GetObject("BeispielÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BeispielÖffnenToolStripMenuItem.Name = "BeispielÖffnenToolStripMenuItem"
        Me.BeispielÖffnenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.BeispielÖffnenToolStripMenuItem.Text = "Beispiel öffnen"
        '
        'ToolStripMenuItem20
        '
        Me.ToolStripMenuItem20.Name = "ToolStripMenuItem20"
        Me.ToolStripMenuItem20.Size = New System.Drawing.Size(434, 6)
        '
        'MenuDateiSpeichernToolStripMenuItem
        '
        Me.MenuDateiSpeichernToolStripMenuItem.Image = CType(resources.GetObject("MenuDateiSpeichernToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDateiSpeichernToolStripMenuItem.Name = "MenuDateiSpeichernToolStripMenuItem"
        Me.MenuDateiSpeichernToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuDateiSpeichernToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiSpeichernToolStripMenuItem.Text = "&Speichern"
        '
        'MenuDateiSpeichernUnterToolStripMenuItem
        '
        Me.MenuDateiSpeichernUnterToolStripMenuItem.Name = "MenuDateiSpeichernUnterToolStripMenuItem"
        Me.MenuDateiSpeichernUnterToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.MenuDateiSpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiSpeichernUnterToolStripMenuItem.Text = "Speichern &unter..."
        '
        'KopieSpeichernUnterToolStripMenuItem
        '
        Me.KopieSpeichernUnterToolStripMenuItem.Name = "KopieSpeichernUnterToolStripMenuItem"
        Me.KopieSpeichernUnterToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Control) _
            Or System.Windows.Forms.Keys.S), System.Windows.Forms.Keys)
        Me.KopieSpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.KopieSpeichernUnterToolStripMenuItem.Text = "&Kopie Speichern unter..."
        '
        'AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem
        '
        Me.AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem.Name = "AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem"
        Me.AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem.Text = "Anonymisierte Kopie der Forderungsaufstellung speichern unter ..."
        '
        'MenuDateiExportierenToolStripMenuItem
        '
        Me.MenuDateiExportierenToolStripMenuItem.Name = "MenuDateiExportierenToolStripMenuItem"
        Me.MenuDateiExportierenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Control) _
            Or System.Windows.Forms.Keys.X), System.Windows.Forms.Keys)
        Me.MenuDateiExportierenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiExportierenToolStripMenuItem.Text = "Forderungsaufstellung e&xportieren (CSV)"
        '
        'ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem
        '
        Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem.Name = "ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem"
        Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem.Text = "Forderungsaufstellung als HTML exportieren"
        Me.ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(434, 6)
        '
        'MenuDruckPdfToolStripMenuItem
        '
        Me.MenuDruckPdfToolStripMenuItem.Image = CType(resources.GetObject("MenuDruckPdfToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDruckPdfToolStripMenuItem.Name = "MenuDruckPdfToolStripMenuItem"
        Me.MenuDruckPdfToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.MenuDruckPdfToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDruckPdfToolStripMenuItem.Text = "Drucken (PDF)"
        '
        'DruckenToolStripMenuItem
        '
        Me.DruckenToolStripMenuItem.Image = CType(resources.GetObject("DruckenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DruckenToolStripMenuItem.Name = "DruckenToolStripMenuItem"
        Me.DruckenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.P), System.Windows.Forms.Keys)
        Me.DruckenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.DruckenToolStripMenuItem.Text = "Drucken (Word)"
        '
        'ToolStripMenuItem7
        '
        Me.ToolStripMenuItem7.Name = "ToolStripMenuItem7"
        Me.ToolStripMenuItem7.Size = New System.Drawing.Size(434, 6)
        '
        'MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem
        '
        Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem.Name = "MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem"
        Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Control) _
            Or System.Windows.Forms.Keys.O), System.Windows.Forms.Keys)
        Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem.Text = "Verbindung zu orgAnice herstellen"
        '
        'MenuDateiOrgAniceToolStripMenuItem
        '
        Me.MenuDateiOrgAniceToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem, Me.ToolStripMenuItem19, Me.MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem, Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem, Me.ToolStripMenuItem13, Me.MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem})
        Me.MenuDateiOrgAniceToolStripMenuItem.Enabled = False
        Me.MenuDateiOrgAniceToolStripMenuItem.Name = "MenuDateiOrgAniceToolStripMenuItem"
        Me.MenuDateiOrgAniceToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiOrgAniceToolStripMenuItem.Text = "orgAnice"
        '
        'MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem
        '
        Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem.Enabled = False
        Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem.Name = "MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem"
        Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem.Size = New System.Drawing.Size(452, 22)
        Me.MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem.Text = "AktuellerBeteiligter:"
        '
        'ToolStripMenuItem19
        '
        Me.ToolStripMenuItem19.Name = "ToolStripMenuItem19"
        Me.ToolStripMenuItem19.Size = New System.Drawing.Size(449, 6)
        '
        'MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem
        '
        Me.MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem.Name = "MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem"
        Me.MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem.Size = New System.Drawing.Size(452, 22)
        Me.MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem.Text = "Forderungsaufstellung des aktuellen Beteiligten Öffnen"
        '
        'AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem
        '
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem.Enabled = False
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem.Name = "AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem"
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem.Size = New System.Drawing.Size(452, 22)
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem.Text = "Aktuelle Forderungsaufstellung zusammenführen mit FA des Beteiligten"
        Me.AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem13
        '
        Me.ToolStripMenuItem13.Name = "ToolStripMenuItem13"
        Me.ToolStripMenuItem13.Size = New System.Drawing.Size(449, 6)
        Me.ToolStripMenuItem13.Visible = False
        '
        'MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem
        '
        Me.MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem.Name = "MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem"
        Me.MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(452, 22)
        Me.MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem.Text = "Forderungsaufstellung zum aktuellen Beteiligten Speichern"
        '
        'ToolStripMenuItem14
        '
        Me.ToolStripMenuItem14.Name = "ToolStripMenuItem14"
        Me.ToolStripMenuItem14.Size = New System.Drawing.Size(434, 6)
        '
        'MenuDateiSchließenToolStripMenuItem
        '
        Me.MenuDateiSchließenToolStripMenuItem.Name = "MenuDateiSchließenToolStripMenuItem"
        Me.MenuDateiSchließenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuDateiSchließenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiSchließenToolStripMenuItem.Text = "S&chließen"
        '
        'MenuDateiBeendenToolStripMenuItem
        '
        Me.MenuDateiBeendenToolStripMenuItem.Name = "MenuDateiBeendenToolStripMenuItem"
        Me.MenuDateiBeendenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4), System.Windows.Forms.Keys)
        Me.MenuDateiBeendenToolStripMenuItem.Size = New System.Drawing.Size(437, 26)
        Me.MenuDateiBeendenToolStripMenuItem.Text = "Beenden"
        '
        'MenuBuchungenToolStripMenuItem
        '
        Me.MenuBuchungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JournalbuchungToolStripMenuItem, Me.MenuBuchungenNeueToolStripMenuItem, Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem, Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem, Me.MenuBuchungDuplizierenToolStripMenuItem, Me.MenuBuchungBearbeitenToolStripMenuItem, Me.MenuBuchungLöschenToolStripMenuItem, Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem, Me.ToolStripMenuItem10, Me.AutomatisierteÄnderungenToolStripMenuItem, Me.MenuBuchungenImportierenToolStripMenuItem, Me.ToolStripMenuItem16, Me.RegelmäßigeBuchungToolStripMenuItem, Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem, Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem, Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem, Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem, Me.ToolStripMenuItem5, Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem})
        Me.MenuBuchungenToolStripMenuItem.Name = "MenuBuchungenToolStripMenuItem"
        Me.MenuBuchungenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.MenuBuchungenToolStripMenuItem.Size = New System.Drawing.Size(80, 22)
        Me.MenuBuchungenToolStripMenuItem.Text = "B&uchungen"
        '
        'JournalbuchungToolStripMenuItem
        '
        Me.JournalbuchungToolStripMenuItem.Enabled = False
        Me.JournalbuchungToolStripMenuItem.Name = "JournalbuchungToolStripMenuItem"
        Me.JournalbuchungToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.JournalbuchungToolStripMenuItem.Text = "Journalbuchung:"
        '
        'MenuBuchungenNeueToolStripMenuItem
        '
        Me.MenuBuchungenNeueToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZahlungToolStripMenuItem, Me.ZahlungAufHauptforderungToolStripMenuItem, Me.ForderungsänderungToolStripMenuItem, Me.GerichtsvolzieherkostenToolStripMenuItem, Me.ZVGebührenToolStripMenuItem, Me.GerichtskostenToolStripMenuItem, Me.EMAGebührToolStripMenuItem, Me.FestgesetzteKostenToolStripMenuItem, Me.SonstigeunverzinslicheKostenToolStripMenuItem, Me.ZinsänderungToolStripMenuItem, Me.ZinstitulierungToolStripMenuItem, Me.ZinsverjährungToolStripMenuItem, Me.ZinsenBisHeuteToolStripMenuItem})
        Me.MenuBuchungenNeueToolStripMenuItem.Image = CType(resources.GetObject("MenuBuchungenNeueToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBuchungenNeueToolStripMenuItem.Name = "MenuBuchungenNeueToolStripMenuItem"
        Me.MenuBuchungenNeueToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenNeueToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungenNeueToolStripMenuItem.Text = "&Neue Buchung"
        '
        'ZahlungToolStripMenuItem
        '
        Me.ZahlungToolStripMenuItem.Name = "ZahlungToolStripMenuItem"
        Me.ZahlungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.ZahlungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZahlungToolStripMenuItem.Text = "&Zahlung"
        '
        'ZahlungAufHauptforderungToolStripMenuItem
        '
        Me.ZahlungAufHauptforderungToolStripMenuItem.Name = "ZahlungAufHauptforderungToolStripMenuItem"
        Me.ZahlungAufHauptforderungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ZahlungAufHauptforderungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZahlungAufHauptforderungToolStripMenuItem.Text = "Zahlung auf &Hauptforderung"
        '
        'ForderungsänderungToolStripMenuItem
        '
        Me.ForderungsänderungToolStripMenuItem.Name = "ForderungsänderungToolStripMenuItem"
        Me.ForderungsänderungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.ForderungsänderungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ForderungsänderungToolStripMenuItem.Text = "&Forderung / Forderungssänderung"
        '
        'GerichtsvolzieherkostenToolStripMenuItem
        '
        Me.GerichtsvolzieherkostenToolStripMenuItem.Name = "GerichtsvolzieherkostenToolStripMenuItem"
        Me.GerichtsvolzieherkostenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.GerichtsvolzieherkostenToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.GerichtsvolzieherkostenToolStripMenuItem.Text = "&Gerichtsvollzieher-Kosten"
        '
        'ZVGebührenToolStripMenuItem
        '
        Me.ZVGebührenToolStripMenuItem.Name = "ZVGebührenToolStripMenuItem"
        Me.ZVGebührenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.V), System.Windows.Forms.Keys)
        Me.ZVGebührenToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZVGebührenToolStripMenuItem.Text = "ZV-Gebühren"
        '
        'GerichtskostenToolStripMenuItem
        '
        Me.GerichtskostenToolStripMenuItem.Name = "GerichtskostenToolStripMenuItem"
        Me.GerichtskostenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.GerichtskostenToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.GerichtskostenToolStripMenuItem.Text = "Gerichtskosten"
        '
        'EMAGebührToolStripMenuItem
        '
        Me.EMAGebührToolStripMenuItem.Name = "EMAGebührToolStripMenuItem"
        Me.EMAGebührToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.E), System.Windows.Forms.Keys)
        Me.EMAGebührToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.EMAGebührToolStripMenuItem.Text = "&EMA Gebühr"
        '
        'FestgesetzteKostenToolStripMenuItem
        '
        Me.FestgesetzteKostenToolStripMenuItem.Name = "FestgesetzteKostenToolStripMenuItem"
        Me.FestgesetzteKostenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.FestgesetzteKostenToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.FestgesetzteKostenToolStripMenuItem.Text = "festgesetzte &Kosten"
        '
        'SonstigeunverzinslicheKostenToolStripMenuItem
        '
        Me.SonstigeunverzinslicheKostenToolStripMenuItem.Name = "SonstigeunverzinslicheKostenToolStripMenuItem"
        Me.SonstigeunverzinslicheKostenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.SonstigeunverzinslicheKostenToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.SonstigeunverzinslicheKostenToolStripMenuItem.Text = "Sonstige (unverzinsliche) Kosten"
        '
        'ZinsänderungToolStripMenuItem
        '
        Me.ZinsänderungToolStripMenuItem.Name = "ZinsänderungToolStripMenuItem"
        Me.ZinsänderungToolStripMenuItem.ShortcutKeyDisplayString = "Strg-Umschalttaste+%"
        Me.ZinsänderungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.D5), System.Windows.Forms.Keys)
        Me.ZinsänderungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZinsänderungToolStripMenuItem.Text = "Zinsänderung"
        '
        'ZinstitulierungToolStripMenuItem
        '
        Me.ZinstitulierungToolStripMenuItem.Name = "ZinstitulierungToolStripMenuItem"
        Me.ZinstitulierungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.ZinstitulierungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZinstitulierungToolStripMenuItem.Text = "Zinstitulierung"
        '
        'ZinsverjährungToolStripMenuItem
        '
        Me.ZinsverjährungToolStripMenuItem.Name = "ZinsverjährungToolStripMenuItem"
        Me.ZinsverjährungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.ZinsverjährungToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZinsverjährungToolStripMenuItem.Text = "Zinsverjährung"
        '
        'ZinsenBisHeuteToolStripMenuItem
        '
        Me.ZinsenBisHeuteToolStripMenuItem.Name = "ZinsenBisHeuteToolStripMenuItem"
        Me.ZinsenBisHeuteToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.U), System.Windows.Forms.Keys)
        Me.ZinsenBisHeuteToolStripMenuItem.Size = New System.Drawing.Size(381, 22)
        Me.ZinsenBisHeuteToolStripMenuItem.Text = "Zinsen bis heute"
        '
        'ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem
        '
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Image = CType(resources.GetObject("ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Name = "ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem"
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R), System.Windows.Forms.Keys)
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem.Text = "Standard-Prozesskosten erfassen (Anw.- u. Gerichtsgeb.)"
        '
        'MenuBuchungenNeueStandardbuchungToolStripMenuItem
        '
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem.Name = "MenuBuchungenNeueStandardbuchungToolStripMenuItem"
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem.Text = "Neue Standardbuchung "
        '
        'MenuBuchungDuplizierenToolStripMenuItem
        '
        Me.MenuBuchungDuplizierenToolStripMenuItem.Name = "MenuBuchungDuplizierenToolStripMenuItem"
        Me.MenuBuchungDuplizierenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuBuchungDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungDuplizierenToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungDuplizierenToolStripMenuItem.Text = "Buchung &duplizieren"
        '
        'MenuBuchungBearbeitenToolStripMenuItem
        '
        Me.MenuBuchungBearbeitenToolStripMenuItem.Name = "MenuBuchungBearbeitenToolStripMenuItem"
        Me.MenuBuchungBearbeitenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MenuBuchungBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungBearbeitenToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungBearbeitenToolStripMenuItem.Text = "Buchung &bearbeiten"
        '
        'MenuBuchungLöschenToolStripMenuItem
        '
        Me.MenuBuchungLöschenToolStripMenuItem.Image = CType(resources.GetObject("MenuBuchungLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBuchungLöschenToolStripMenuItem.Name = "MenuBuchungLöschenToolStripMenuItem"
        Me.MenuBuchungLöschenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.MenuBuchungLöschenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungLöschenToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungLöschenToolStripMenuItem.Text = "Buchung &löschen"
        '
        'MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem
        '
        Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.Name = "MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem"
        Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.Tag = "Posting"
        Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem.Text = "Buchung als automatische Buchung &anlegen"
        '
        'ToolStripMenuItem10
        '
        Me.ToolStripMenuItem10.Name = "ToolStripMenuItem10"
        Me.ToolStripMenuItem10.Size = New System.Drawing.Size(415, 6)
        '
        'AutomatisierteÄnderungenToolStripMenuItem
        '
        Me.AutomatisierteÄnderungenToolStripMenuItem.Image = CType(resources.GetObject("AutomatisierteÄnderungenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutomatisierteÄnderungenToolStripMenuItem.Name = "AutomatisierteÄnderungenToolStripMenuItem"
        Me.AutomatisierteÄnderungenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.AutomatisierteÄnderungenToolStripMenuItem.Text = "Automatisierte Änderungen im Journal"
        '
        'MenuBuchungenImportierenToolStripMenuItem
        '
        Me.MenuBuchungenImportierenToolStripMenuItem.Name = "MenuBuchungenImportierenToolStripMenuItem"
        Me.MenuBuchungenImportierenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenImportierenToolStripMenuItem.Text = "Buchungen &Importieren..."
        Me.MenuBuchungenImportierenToolStripMenuItem.Visible = False
        '
        'ToolStripMenuItem16
        '
        Me.ToolStripMenuItem16.Name = "ToolStripMenuItem16"
        Me.ToolStripMenuItem16.Size = New System.Drawing.Size(415, 6)
        '
        'RegelmäßigeBuchungToolStripMenuItem
        '
        Me.RegelmäßigeBuchungToolStripMenuItem.Enabled = False
        Me.RegelmäßigeBuchungToolStripMenuItem.Name = "RegelmäßigeBuchungToolStripMenuItem"
        Me.RegelmäßigeBuchungToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.RegelmäßigeBuchungToolStripMenuItem.Text = "regelmäßige Buchung:"
        '
        'MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem
        '
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Image = CType(resources.GetObject("MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Name = "MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem"
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.N), System.Windows.Forms.Keys)
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Tag = "Both"
        Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem.Text = "Neue automatische B&uchung"
        '
        'MenuBuchungenAutomatischeDuplizierenToolStripMenuItem
        '
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.Name = "MenuBuchungenAutomatischeDuplizierenToolStripMenuItem"
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.None
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.Tag = "Regular"
        Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem.Text = "Automatische Buchung duplizieren"
        '
        'MenuBuchungenAutomatischeBearbeitenToolStripMenuItem
        '
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.Name = "MenuBuchungenAutomatischeBearbeitenToolStripMenuItem"
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.B), System.Windows.Forms.Keys)
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.Tag = "Regular"
        Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem.Text = "Aut&omatische Buchung bearbeiten"
        '
        'MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem
        '
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.Name = "MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem"
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.L), System.Windows.Forms.Keys)
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.Tag = "Regular"
        Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem.Text = "Automatische Buchung löschen"
        '
        'ToolStripMenuItem5
        '
        Me.ToolStripMenuItem5.Name = "ToolStripMenuItem5"
        Me.ToolStripMenuItem5.Size = New System.Drawing.Size(415, 6)
        '
        'MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem
        '
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Image = CType(resources.GetObject("MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Name = "MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem"
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Tag = "Vorliegend"
        Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem.Text = "Vorliegende Buchungen &übernehmen"
        '
        'MenuDatenToolStripMenuItem
        '
        Me.MenuDatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDatenGläubigerToolStripMenuItem, Me.MenuDatenSchuldnerToolStripMenuItem, Me.MenuDatenImFormularBearbeitenToolStripMenuItem, Me.ToolStripMenuItem18, Me.MenuDatenFENVODORDatenToolStripMenuItem, Me.ToolStripMenuItem6, Me.MenuDatenZinsmethodeToolStripMenuItem, Me.MenuDatenZinstageToolStripMenuItem, Me.ToolStripMenuItem21, Me.AktenVerzeichnisToolStripMenuItem})
        Me.MenuDatenToolStripMenuItem.Name = "MenuDatenToolStripMenuItem"
        Me.MenuDatenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MenuDatenToolStripMenuItem.Size = New System.Drawing.Size(50, 22)
        Me.MenuDatenToolStripMenuItem.Text = "Da&ten"
        '
        'MenuDatenGläubigerToolStripMenuItem
        '
        Me.MenuDatenGläubigerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDatenGläubigerFENVODORToolStripMenuItem, Me.MenuDatenGläubigerEvraFenToolStripMenuItem, Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2})
        Me.MenuDatenGläubigerToolStripMenuItem.Image = CType(resources.GetObject("MenuDatenGläubigerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDatenGläubigerToolStripMenuItem.Name = "MenuDatenGläubigerToolStripMenuItem"
        Me.MenuDatenGläubigerToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenGläubigerToolStripMenuItem.Text = "Gläubiger"
        '
        'MenuDatenGläubigerFENVODORToolStripMenuItem
        '
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.Checked = True
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.CheckOnClick = True
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.Name = "MenuDatenGläubigerFENVODORToolStripMenuItem"
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.Text = "Nordhaus Liegenschaften"
        Me.MenuDatenGläubigerFENVODORToolStripMenuItem.Visible = False
        '
        'MenuDatenGläubigerEvraFenToolStripMenuItem
        '
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.CheckOnClick = True
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.Enabled = False
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.Name = "MenuDatenGläubigerEvraFenToolStripMenuItem"
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.Text = "Ostanstalt"
        Me.MenuDatenGläubigerEvraFenToolStripMenuItem.Visible = False
        '
        'MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2
        '
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.CheckOnClick = True
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Name = "MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2"
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Size = New System.Drawing.Size(164, 22)
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Text = "Benutzerdefiniert"
        Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2.Visible = False
        '
        'MenuDatenSchuldnerToolStripMenuItem
        '
        Me.MenuDatenSchuldnerToolStripMenuItem.Name = "MenuDatenSchuldnerToolStripMenuItem"
        Me.MenuDatenSchuldnerToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenSchuldnerToolStripMenuItem.Text = "Schuldner"
        '
        'MenuDatenImFormularBearbeitenToolStripMenuItem
        '
        Me.MenuDatenImFormularBearbeitenToolStripMenuItem.Image = CType(resources.GetObject("MenuDatenImFormularBearbeitenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDatenImFormularBearbeitenToolStripMenuItem.Name = "MenuDatenImFormularBearbeitenToolStripMenuItem"
        Me.MenuDatenImFormularBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenImFormularBearbeitenToolStripMenuItem.Text = "Daten im Formular bearbeiten"
        '
        'ToolStripMenuItem18
        '
        Me.ToolStripMenuItem18.Name = "ToolStripMenuItem18"
        Me.ToolStripMenuItem18.Size = New System.Drawing.Size(245, 6)
        '
        'MenuDatenFENVODORDatenToolStripMenuItem
        '
        Me.MenuDatenFENVODORDatenToolStripMenuItem.Image = CType(resources.GetObject("MenuDatenFENVODORDatenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDatenFENVODORDatenToolStripMenuItem.Name = "MenuDatenFENVODORDatenToolStripMenuItem"
        Me.MenuDatenFENVODORDatenToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenFENVODORDatenToolStripMenuItem.Text = "Akten-Daten (Kurz-Rubrum, AZ)"
        '
        'ToolStripMenuItem6
        '
        Me.ToolStripMenuItem6.Name = "ToolStripMenuItem6"
        Me.ToolStripMenuItem6.Size = New System.Drawing.Size(245, 6)
        '
        'MenuDatenZinsmethodeToolStripMenuItem
        '
        Me.MenuDatenZinsmethodeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HauptforderungToolStripMenuItem, Me.VerzinslicheKostenToolStripMenuItem})
        Me.MenuDatenZinsmethodeToolStripMenuItem.Image = CType(resources.GetObject("MenuDatenZinsmethodeToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuDatenZinsmethodeToolStripMenuItem.Name = "MenuDatenZinsmethodeToolStripMenuItem"
        Me.MenuDatenZinsmethodeToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenZinsmethodeToolStripMenuItem.Text = "Verzinsung"
        '
        'HauptforderungToolStripMenuItem
        '
        Me.HauptforderungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HFÜberBasiszins5ProzentToolStripMenuItem, Me.HFÜberBasiszins8ProzentToolStripMenuItem, Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem})
        Me.HauptforderungToolStripMenuItem.Name = "HauptforderungToolStripMenuItem"
        Me.HauptforderungToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.HauptforderungToolStripMenuItem.Text = "Hauptforderung"
        '
        'HFÜberBasiszins5ProzentToolStripMenuItem
        '
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.Checked = True
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.CheckOnClick = True
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.Name = "HFÜberBasiszins5ProzentToolStripMenuItem"
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.HFÜberBasiszins5ProzentToolStripMenuItem.Text = "&5% über Basiszins"
        '
        'HFÜberBasiszins8ProzentToolStripMenuItem
        '
        Me.HFÜberBasiszins8ProzentToolStripMenuItem.CheckOnClick = True
        Me.HFÜberBasiszins8ProzentToolStripMenuItem.Name = "HFÜberBasiszins8ProzentToolStripMenuItem"
        Me.HFÜberBasiszins8ProzentToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.HFÜberBasiszins8ProzentToolStripMenuItem.Text = "&8% über Basiszins"
        '
        'HFVerzinsungBenutzerdefiniertToolStripMenuItem
        '
        Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem.CheckOnClick = True
        Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem.Name = "HFVerzinsungBenutzerdefiniertToolStripMenuItem"
        Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem.Text = "&Benutzerdefiniert"
        '
        'VerzinslicheKostenToolStripMenuItem
        '
        Me.VerzinslicheKostenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FKÜberBasiszins5ProzentToolStripMenuItem, Me.FKÜberBasiszins8ProzentToolStripMenuItem, Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem})
        Me.VerzinslicheKostenToolStripMenuItem.Name = "VerzinslicheKostenToolStripMenuItem"
        Me.VerzinslicheKostenToolStripMenuItem.Size = New System.Drawing.Size(174, 22)
        Me.VerzinslicheKostenToolStripMenuItem.Text = "verzinsliche Kosten"
        '
        'FKÜberBasiszins5ProzentToolStripMenuItem
        '
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.Checked = True
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.CheckOnClick = True
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.Name = "FKÜberBasiszins5ProzentToolStripMenuItem"
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FKÜberBasiszins5ProzentToolStripMenuItem.Text = "&5% über Basiszins"
        '
        'FKÜberBasiszins8ProzentToolStripMenuItem
        '
        Me.FKÜberBasiszins8ProzentToolStripMenuItem.CheckOnClick = True
        Me.FKÜberBasiszins8ProzentToolStripMenuItem.Name = "FKÜberBasiszins8ProzentToolStripMenuItem"
        Me.FKÜberBasiszins8ProzentToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FKÜberBasiszins8ProzentToolStripMenuItem.Text = "&8% über Basiszins"
        '
        'FKVerzinsungBenutzerdefiniertToolStripMenuItem
        '
        Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem.CheckOnClick = True
        Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem.Name = "FKVerzinsungBenutzerdefiniertToolStripMenuItem"
        Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem.Text = "Benutzerdefiniert"
        '
        'MenuDatenZinstageToolStripMenuItem
        '
        Me.MenuDatenZinstageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZinstageActAct365ToolStripMenuItem, Me.Zinstage360ToolStripMenuItem})
        Me.MenuDatenZinstageToolStripMenuItem.Name = "MenuDatenZinstageToolStripMenuItem"
        Me.MenuDatenZinstageToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.MenuDatenZinstageToolStripMenuItem.Text = "Zinsmethode"
        '
        'ZinstageActAct365ToolStripMenuItem
        '
        Me.ZinstageActAct365ToolStripMenuItem.Checked = True
        Me.ZinstageActAct365ToolStripMenuItem.CheckOnClick = True
        Me.ZinstageActAct365ToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.ZinstageActAct365ToolStripMenuItem.Name = "ZinstageActAct365ToolStripMenuItem"
        Me.ZinstageActAct365ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.ZinstageActAct365ToolStripMenuItem.Text = "365 Tage (act/act)"
        '
        'Zinstage360ToolStripMenuItem
        '
        Me.Zinstage360ToolStripMenuItem.Name = "Zinstage360ToolStripMenuItem"
        Me.Zinstage360ToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.Zinstage360ToolStripMenuItem.Text = "360 Tage (30/360)"
        '
        'ToolStripMenuItem21
        '
        Me.ToolStripMenuItem21.Name = "ToolStripMenuItem21"
        Me.ToolStripMenuItem21.Size = New System.Drawing.Size(245, 6)
        '
        'AktenVerzeichnisToolStripMenuItem
        '
        Me.AktenVerzeichnisToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AktePfadToolStripMenuItem})
        Me.AktenVerzeichnisToolStripMenuItem.Image = My.Resources.Resources.LoadFrom_16x16
        Me.AktenVerzeichnisToolStripMenuItem.Name = "AktenVerzeichnisToolStripMenuItem"
        Me.AktenVerzeichnisToolStripMenuItem.Size = New System.Drawing.Size(248, 26)
        Me.AktenVerzeichnisToolStripMenuItem.Text = "Akten-Verzeichnis"
        '
        'AktePfadToolStripMenuItem
        '
        Me.AktePfadToolStripMenuItem.Name = "AktePfadToolStripMenuItem"
        Me.AktePfadToolStripMenuItem.Size = New System.Drawing.Size(122, 22)
        Me.AktePfadToolStripMenuItem.Text = "AktePfad"
        '
        'MenuAnsichtToolStripMenuItem
        '
        Me.MenuAnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem, Me.VorliegendeZinsänderungenToolStripMenuItem, Me.MenuAnsichtInfosToolStripMenuItem, Me.MenuAnsichtDokumenteToolStripMenuItem, Me.ToolStripMenuItem15, Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem, Me.ToolStripMenuItem35, Me.MenuAnsichtJournalToolStripMenuItem, Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem, Me.MenuAnsichtForderungsKontenToolStripMenuItem, Me.MenuAnsichtZinsverjährungToolStripMenuItem, Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem})
        Me.MenuAnsichtToolStripMenuItem.Name = "MenuAnsichtToolStripMenuItem"
        Me.MenuAnsichtToolStripMenuItem.Size = New System.Drawing.Size(59, 22)
        Me.MenuAnsichtToolStripMenuItem.Text = "&Ansicht"
        '
        'MenuAnsichtKopfdatenAnzeigenToolStripMenuItem
        '
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.Name = "MenuAnsichtKopfdatenAnzeigenToolStripMenuItem"
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.G), System.Windows.Forms.Keys)
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtKopfdatenAnzeigenToolStripMenuItem.Text = "Kopfdaten (Gläubiger, HF, Zinsen, ...)"
        '
        'VorliegendeZinsänderungenToolStripMenuItem
        '
        Me.VorliegendeZinsänderungenToolStripMenuItem.Checked = True
        Me.VorliegendeZinsänderungenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.VorliegendeZinsänderungenToolStripMenuItem.Enabled = False
        Me.VorliegendeZinsänderungenToolStripMenuItem.Name = "VorliegendeZinsänderungenToolStripMenuItem"
        Me.VorliegendeZinsänderungenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.VorliegendeZinsänderungenToolStripMenuItem.Text = "Neue Basis&zins-Änderungen "
        Me.VorliegendeZinsänderungenToolStripMenuItem.Visible = False
        '
        'MenuAnsichtInfosToolStripMenuItem
        '
        Me.MenuAnsichtInfosToolStripMenuItem.Name = "MenuAnsichtInfosToolStripMenuItem"
        Me.MenuAnsichtInfosToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.I), System.Windows.Forms.Keys)
        Me.MenuAnsichtInfosToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtInfosToolStripMenuItem.Text = "&Infos (Vorliegende Buchungen, Memo)"
        '
        'MenuAnsichtDokumenteToolStripMenuItem
        '
        Me.MenuAnsichtDokumenteToolStripMenuItem.Name = "MenuAnsichtDokumenteToolStripMenuItem"
        Me.MenuAnsichtDokumenteToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.MenuAnsichtDokumenteToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtDokumenteToolStripMenuItem.Text = "&Dokumente (verknüpfte / Akte)"
        '
        'ToolStripMenuItem15
        '
        Me.ToolStripMenuItem15.Name = "ToolStripMenuItem15"
        Me.ToolStripMenuItem15.Size = New System.Drawing.Size(358, 6)
        '
        'MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem
        '
        Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.CheckOnClick = True
        Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.Name = "MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem"
        Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem.Text = "Positive Verrechnungen anzeigen"
        '
        'ToolStripMenuItem35
        '
        Me.ToolStripMenuItem35.Name = "ToolStripMenuItem35"
        Me.ToolStripMenuItem35.Size = New System.Drawing.Size(358, 6)
        '
        'MenuAnsichtJournalToolStripMenuItem
        '
        Me.MenuAnsichtJournalToolStripMenuItem.Checked = True
        Me.MenuAnsichtJournalToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.MenuAnsichtJournalToolStripMenuItem.Name = "MenuAnsichtJournalToolStripMenuItem"
        Me.MenuAnsichtJournalToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.J), System.Windows.Forms.Keys)
        Me.MenuAnsichtJournalToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtJournalToolStripMenuItem.Tag = "Ansicht"
        Me.MenuAnsichtJournalToolStripMenuItem.Text = "&Journal (Forderungsaufstellung)"
        '
        'MenuAnsichtAutomatischeBuchungenToolStripMenuItem
        '
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem.Name = "MenuAnsichtAutomatischeBuchungenToolStripMenuItem"
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem.Text = "Automatische Buchungen (&Zahlungsplan)"
        Me.MenuAnsichtAutomatischeBuchungenToolStripMenuItem.ToolTipText = resources.GetString("MenuAnsichtAutomatischeBuchungenToolStripMenuItem.ToolTipText")
        '
        'MenuAnsichtForderungsKontenToolStripMenuItem
        '
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.Name = "MenuAnsichtForderungsKontenToolStripMenuItem"
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.Tag = "Ansicht"
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.Text = "&Forderungs- u. Zinskonten"
        Me.MenuAnsichtForderungsKontenToolStripMenuItem.ToolTipText = resources.GetString("MenuAnsichtForderungsKontenToolStripMenuItem.ToolTipText")
        '
        'MenuAnsichtZinsverjährungToolStripMenuItem
        '
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.Name = "MenuAnsichtZinsverjährungToolStripMenuItem"
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.Tag = "Ansicht"
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.Text = "Zinsverjährung &HF"
        Me.MenuAnsichtZinsverjährungToolStripMenuItem.ToolTipText = "Diese Ansicht unterstützt Sie beim Ausrechnen der verjährten Zinsen auf die Haupt" &
    "forderung." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'MenuAnsichtZinsverjährungKostenToolStripMenuItem
        '
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem.Name = "MenuAnsichtZinsverjährungKostenToolStripMenuItem"
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem.ShortcutKeys = CType(((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.K), System.Windows.Forms.Keys)
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem.Size = New System.Drawing.Size(361, 22)
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem.Text = "Zinsverjährung &Kosten"
        Me.MenuAnsichtZinsverjährungKostenToolStripMenuItem.ToolTipText = "Diese Ansicht unterstützt Sie beim Ausrechnen der verjährten Zinsen auf die Kost" &
    "en."
        '
        'MenuExtrasToolStripMenuItem
        '
        Me.MenuExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem, Me.BasiszinssätzeImInternetToolStripMenuItem, Me.ZinstagGrundeinstellungToolStripMenuItem, Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem, Me.ToolStripMenuItem9, Me.AufUpdatesPrüfenToolStripMenuItem, Me.ToolStripMenuItem17, Me.OptionenToolStripMenuItem, Me.AnwaltsdatenSpeicherortToolStripMenuItem, Me.VorlagenMahnschreibenToolStripMenuItem, Me.KonfigurationToolStripMenuItem, Me.TrennStrich2ToolStripMenuItem, Me.AutomatisierteÄnderungenImJournalToolStripMenuItem, Me.NeuberechnenDebuggingToolStripMenuItem, Me.TemporäreBuchungWiederEinfügenToolStripMenuItem, Me.ToolStripMenuItem24, Me.LizenzToolStripMenuItem, Me.LizenznummerEintragenToolStripMenuItem, Me.WeitereVollversionBestellenToolStripMenuItem, Me.BestellseiteImInternetToolStripMenuItem, Me.LizenzbedingungenToolStripMenuItem})
        Me.MenuExtrasToolStripMenuItem.Name = "MenuExtrasToolStripMenuItem"
        Me.MenuExtrasToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.Z), System.Windows.Forms.Keys)
        Me.MenuExtrasToolStripMenuItem.Size = New System.Drawing.Size(50, 22)
        Me.MenuExtrasToolStripMenuItem.Text = "E&xtras"
        '
        'MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem
        '
        Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Image = CType(resources.GetObject("MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Name = "MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem"
        Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Text = "Bearbeiten der Basiszinssätze"
        '
        'BasiszinssätzeImInternetToolStripMenuItem
        '
        Me.BasiszinssätzeImInternetToolStripMenuItem.Image = CType(resources.GetObject("BasiszinssätzeImInternetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BasiszinssätzeImInternetToolStripMenuItem.Name = "BasiszinssätzeImInternetToolStripMenuItem"
        Me.BasiszinssätzeImInternetToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.BasiszinssätzeImInternetToolStripMenuItem.Text = "Basiszinssätze im Internet"
        '
        'ZinstagGrundeinstellungToolStripMenuItem
        '
        Me.ZinstagGrundeinstellungToolStripMenuItem.Image = CType(resources.GetObject("ZinstagGrundeinstellungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZinstagGrundeinstellungToolStripMenuItem.Name = "ZinstagGrundeinstellungToolStripMenuItem"
        Me.ZinstagGrundeinstellungToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.ZinstagGrundeinstellungToolStripMenuItem.Text = "Zinstag (Grundeinstellung)"
        '
        'MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem
        '
        Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Image = CType(resources.GetObject("MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Name = "MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem"
        Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Text = "Zinsänderungen neu einlesen"
        '
        'ToolStripMenuItem9
        '
        Me.ToolStripMenuItem9.Name = "ToolStripMenuItem9"
        Me.ToolStripMenuItem9.Size = New System.Drawing.Size(296, 6)
        '
        'AufUpdatesPrüfenToolStripMenuItem
        '
        Me.AufUpdatesPrüfenToolStripMenuItem.Image = My.Resources.Resources.globe1
        Me.AufUpdatesPrüfenToolStripMenuItem.Name = "AufUpdatesPrüfenToolStripMenuItem"
        Me.AufUpdatesPrüfenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.AufUpdatesPrüfenToolStripMenuItem.Text = "Nach Updates suchen"
        '
        'ToolStripMenuItem17
        '
        Me.ToolStripMenuItem17.Name = "ToolStripMenuItem17"
        Me.ToolStripMenuItem17.Size = New System.Drawing.Size(296, 6)
        '
        'OptionenToolStripMenuItem
        '
        Me.OptionenToolStripMenuItem.Name = "OptionenToolStripMenuItem"
        Me.OptionenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.OptionenToolStripMenuItem.Text = "Optionen"
        '
        'AnwaltsdatenSpeicherortToolStripMenuItem
        '
        Me.AnwaltsdatenSpeicherortToolStripMenuItem.Image = CType(resources.GetObject("AnwaltsdatenSpeicherortToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AnwaltsdatenSpeicherortToolStripMenuItem.Name = "AnwaltsdatenSpeicherortToolStripMenuItem"
        Me.AnwaltsdatenSpeicherortToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.AnwaltsdatenSpeicherortToolStripMenuItem.Text = "Anwaltsdaten u.  Speicherort"
        '
        'VorlagenMahnschreibenToolStripMenuItem
        '
        Me.VorlagenMahnschreibenToolStripMenuItem.Enabled = False
        Me.VorlagenMahnschreibenToolStripMenuItem.Image = My.Resources.Resources.document
        Me.VorlagenMahnschreibenToolStripMenuItem.Name = "VorlagenMahnschreibenToolStripMenuItem"
        Me.VorlagenMahnschreibenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.VorlagenMahnschreibenToolStripMenuItem.Text = "Vorlagen Mahnschreiben"
        '
        'KonfigurationToolStripMenuItem
        '
        Me.KonfigurationToolStripMenuItem.Image = CType(resources.GetObject("KonfigurationToolStripMenuItem.Image"), System.Drawing.Image)
        Me.KonfigurationToolStripMenuItem.Name = "KonfigurationToolStripMenuItem"
        Me.KonfigurationToolStripMenuItem.ShortcutKeys = CType((((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift) _
            Or System.Windows.Forms.Keys.Alt) _
            Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.KonfigurationToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.KonfigurationToolStripMenuItem.Text = "Konfiguration"
        Me.KonfigurationToolStripMenuItem.Visible = False
        '
        'TrennStrich2ToolStripMenuItem
        '
        Me.TrennStrich2ToolStripMenuItem.Name = "TrennStrich2ToolStripMenuItem"
        Me.TrennStrich2ToolStripMenuItem.Size = New System.Drawing.Size(296, 6)
        '
        'AutomatisierteÄnderungenImJournalToolStripMenuItem
        '
        Me.AutomatisierteÄnderungenImJournalToolStripMenuItem.Image = CType(resources.GetObject("AutomatisierteÄnderungenImJournalToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AutomatisierteÄnderungenImJournalToolStripMenuItem.Name = "AutomatisierteÄnderungenImJournalToolStripMenuItem"
        Me.AutomatisierteÄnderungenImJournalToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.AutomatisierteÄnderungenImJournalToolStripMenuItem.Text = "Automatisierte Änderungen im Journal"
        '
        'NeuberechnenDebuggingToolStripMenuItem
        '
        Me.NeuberechnenDebuggingToolStripMenuItem.Image = CType(resources.GetObject("NeuberechnenDebuggingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NeuberechnenDebuggingToolStripMenuItem.Name = "NeuberechnenDebuggingToolStripMenuItem"
        Me.NeuberechnenDebuggingToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.NeuberechnenDebuggingToolStripMenuItem.Text = "Bereinigen, Sortieren und Neuberechnen"
        '
        'TemporäreBuchungWiederEinfügenToolStripMenuItem
        '
        Me.TemporäreBuchungWiederEinfügenToolStripMenuItem.Image = CType(resources.GetObject("TemporäreBuchungWiederEinfügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TemporäreBuchungWiederEinfügenToolStripMenuItem.Name = "TemporäreBuchungWiederEinfügenToolStripMenuItem"
        Me.TemporäreBuchungWiederEinfügenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.TemporäreBuchungWiederEinfügenToolStripMenuItem.Text = "Temporäre Buchung wieder einfügen"
        '
        'ToolStripMenuItem24
        '
        Me.ToolStripMenuItem24.Name = "ToolStripMenuItem24"
        Me.ToolStripMenuItem24.Size = New System.Drawing.Size(296, 6)
        '
        'LizenzToolStripMenuItem
        '
        Me.LizenzToolStripMenuItem.Enabled = False
        Me.LizenzToolStripMenuItem.Name = "LizenzToolStripMenuItem"
        Me.LizenzToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.LizenzToolStripMenuItem.Text = "Lizenz:"
        '
        'LizenznummerEintragenToolStripMenuItem
        '
        Me.LizenznummerEintragenToolStripMenuItem.Name = "LizenznummerEintragenToolStripMenuItem"
        Me.LizenznummerEintragenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.LizenznummerEintragenToolStripMenuItem.Text = "Lizenznummer eintragen / aktivieren"
        '
        'WeitereVollversionBestellenToolStripMenuItem
        '
        Me.WeitereVollversionBestellenToolStripMenuItem.Image = CType(resources.GetObject("WeitereVollversionBestellenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.WeitereVollversionBestellenToolStripMenuItem.Name = "WeitereVollversionBestellenToolStripMenuItem"
        Me.WeitereVollversionBestellenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.WeitereVollversionBestellenToolStripMenuItem.Text = "Lizenz bestellen"
        '
        'BestellseiteImInternetToolStripMenuItem
        '
        Me.BestellseiteImInternetToolStripMenuItem.Image = CType(resources.GetObject("BestellseiteImInternetToolStripMenuItem.Image"), System.Drawing.Image)
        Me.BestellseiteImInternetToolStripMenuItem.Name = "BestellseiteImInternetToolStripMenuItem"
        Me.BestellseiteImInternetToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.BestellseiteImInternetToolStripMenuItem.Text = "Bestellseite im Internet"
        '
        'LizenzbedingungenToolStripMenuItem
        '
        Me.LizenzbedingungenToolStripMenuItem.Name = "LizenzbedingungenToolStripMenuItem"
        Me.LizenzbedingungenToolStripMenuItem.Size = New System.Drawing.Size(299, 26)
        Me.LizenzbedingungenToolStripMenuItem.Text = "Lizenzbedingungen"
        '
        'EmpfehlungToolStripMenuItem
        '
        Me.EmpfehlungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PerEMailToolStripMenuItem, Me.FacebookToolStripMenuItem})
        Me.EmpfehlungToolStripMenuItem.Name = "EmpfehlungToolStripMenuItem"
        Me.EmpfehlungToolStripMenuItem.Size = New System.Drawing.Size(84, 22)
        Me.EmpfehlungToolStripMenuItem.Text = "Empfehlung"
        '
        'PerEMailToolStripMenuItem
        '
        Me.PerEMailToolStripMenuItem.Name = "PerEMailToolStripMenuItem"
        Me.PerEMailToolStripMenuItem.Size = New System.Drawing.Size(555, 22)
        Me.PerEMailToolStripMenuItem.Text = "Empfehlen Sie die Forderungsaufstellung 367 per E-Mail einer Kollegin oder einem " &
    "Kollegen"
        '
        'FacebookToolStripMenuItem
        '
        Me.FacebookToolStripMenuItem.Name = "FacebookToolStripMenuItem"
        Me.FacebookToolStripMenuItem.Size = New System.Drawing.Size(555, 22)
        Me.FacebookToolStripMenuItem.Text = "Facebook"
        Me.FacebookToolStripMenuItem.Visible = False
        '
        'MenuBearbeitenToolStripMenuItem
        '
        Me.MenuBearbeitenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem, Me.ToolStripMenuItem12, Me.MenuBearbeitenAusschneidenToolStripMenuItem, Me.MenuBearbeitenKopierenToolStripMenuItem, Me.MenuBearbeitenEinfügenToolStripMenuItem, Me.MenuBearbeitenLöschenToolStripMenuItem, Me.ToolStripMenuItem4, Me.MenuBearbeitenSuchenToolStripMenuItem})
        Me.MenuBearbeitenToolStripMenuItem.Enabled = False
        Me.MenuBearbeitenToolStripMenuItem.Name = "MenuBearbeitenToolStripMenuItem"
        Me.MenuBearbeitenToolStripMenuItem.Size = New System.Drawing.Size(75, 22)
        Me.MenuBearbeitenToolStripMenuItem.Text = "&Bearbeiten"
        Me.MenuBearbeitenToolStripMenuItem.Visible = False
        '
        'MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem
        '
        Me.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem.Name = "MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem"
        Me.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem.Text = "Alle Änderungen verwerfen"
        '
        'ToolStripMenuItem12
        '
        Me.ToolStripMenuItem12.Name = "ToolStripMenuItem12"
        Me.ToolStripMenuItem12.Size = New System.Drawing.Size(219, 6)
        '
        'MenuBearbeitenAusschneidenToolStripMenuItem
        '
        Me.MenuBearbeitenAusschneidenToolStripMenuItem.Name = "MenuBearbeitenAusschneidenToolStripMenuItem"
        Me.MenuBearbeitenAusschneidenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenAusschneidenToolStripMenuItem.Text = "Ausschneiden"
        '
        'MenuBearbeitenKopierenToolStripMenuItem
        '
        Me.MenuBearbeitenKopierenToolStripMenuItem.Image = CType(resources.GetObject("MenuBearbeitenKopierenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBearbeitenKopierenToolStripMenuItem.Name = "MenuBearbeitenKopierenToolStripMenuItem"
        Me.MenuBearbeitenKopierenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenKopierenToolStripMenuItem.Text = "Kopieren"
        '
        'MenuBearbeitenEinfügenToolStripMenuItem
        '
        Me.MenuBearbeitenEinfügenToolStripMenuItem.Image = CType(resources.GetObject("MenuBearbeitenEinfügenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBearbeitenEinfügenToolStripMenuItem.Name = "MenuBearbeitenEinfügenToolStripMenuItem"
        Me.MenuBearbeitenEinfügenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenEinfügenToolStripMenuItem.Text = "Einfügen"
        '
        'MenuBearbeitenLöschenToolStripMenuItem
        '
        Me.MenuBearbeitenLöschenToolStripMenuItem.Image = CType(resources.GetObject("MenuBearbeitenLöschenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuBearbeitenLöschenToolStripMenuItem.Name = "MenuBearbeitenLöschenToolStripMenuItem"
        Me.MenuBearbeitenLöschenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenLöschenToolStripMenuItem.Text = "Löschen"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(219, 6)
        '
        'MenuBearbeitenSuchenToolStripMenuItem
        '
        Me.MenuBearbeitenSuchenToolStripMenuItem.Name = "MenuBearbeitenSuchenToolStripMenuItem"
        Me.MenuBearbeitenSuchenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.MenuBearbeitenSuchenToolStripMenuItem.Size = New System.Drawing.Size(222, 26)
        Me.MenuBearbeitenSuchenToolStripMenuItem.Text = "Suchen"
        '
        'FilterToolStripMenuItem
        '
        Me.FilterToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AlleBuchungenToolStripMenuItem, Me.AlleForderungsänderungenToolStripMenuItem, Me.AlleZahlungenToolStripMenuItem, Me.AlleFestgesetztenKostenToolStripMenuItem, Me.AlleUnverzinslichenKostenToolStripMenuItem, Me.AlleZinsänderungenToolStripMenuItem, Me.ToolStripMenuItem8, Me.GesamterZeitraumToolStripMenuItem, Me.AlleInDiesemJahrToolStripMenuItem, Me.AlleImLetztenJahrToolStripMenuItem, Me.AlleInDiesemMonatToolStripMenuItem, Me.AleImLetztenMonatToolStripMenuItem})
        Me.FilterToolStripMenuItem.Enabled = False
        Me.FilterToolStripMenuItem.Name = "FilterToolStripMenuItem"
        Me.FilterToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.FilterToolStripMenuItem.Size = New System.Drawing.Size(45, 22)
        Me.FilterToolStripMenuItem.Text = "&Filter"
        Me.FilterToolStripMenuItem.Visible = False
        '
        'AlleBuchungenToolStripMenuItem
        '
        Me.AlleBuchungenToolStripMenuItem.Checked = True
        Me.AlleBuchungenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AlleBuchungenToolStripMenuItem.Name = "AlleBuchungenToolStripMenuItem"
        Me.AlleBuchungenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleBuchungenToolStripMenuItem.Text = "&Alle Buchungstypen"
        '
        'AlleForderungsänderungenToolStripMenuItem
        '
        Me.AlleForderungsänderungenToolStripMenuItem.Name = "AlleForderungsänderungenToolStripMenuItem"
        Me.AlleForderungsänderungenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleForderungsänderungenToolStripMenuItem.Text = "Alle &Forderungsänderungen"
        '
        'AlleZahlungenToolStripMenuItem
        '
        Me.AlleZahlungenToolStripMenuItem.Name = "AlleZahlungenToolStripMenuItem"
        Me.AlleZahlungenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleZahlungenToolStripMenuItem.Text = "Alle &Zahlungen"
        '
        'AlleFestgesetztenKostenToolStripMenuItem
        '
        Me.AlleFestgesetztenKostenToolStripMenuItem.Name = "AlleFestgesetztenKostenToolStripMenuItem"
        Me.AlleFestgesetztenKostenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleFestgesetztenKostenToolStripMenuItem.Text = "Alle festgesetzten &Kosten"
        '
        'AlleUnverzinslichenKostenToolStripMenuItem
        '
        Me.AlleUnverzinslichenKostenToolStripMenuItem.Name = "AlleUnverzinslichenKostenToolStripMenuItem"
        Me.AlleUnverzinslichenKostenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleUnverzinslichenKostenToolStripMenuItem.Text = "Alle &unverzinslichen Kosten"
        '
        'AlleZinsänderungenToolStripMenuItem
        '
        Me.AlleZinsänderungenToolStripMenuItem.Name = "AlleZinsänderungenToolStripMenuItem"
        Me.AlleZinsänderungenToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleZinsänderungenToolStripMenuItem.Text = "Alle Z&insänderungen"
        '
        'ToolStripMenuItem8
        '
        Me.ToolStripMenuItem8.Name = "ToolStripMenuItem8"
        Me.ToolStripMenuItem8.Size = New System.Drawing.Size(218, 6)
        '
        'GesamterZeitraumToolStripMenuItem
        '
        Me.GesamterZeitraumToolStripMenuItem.Checked = True
        Me.GesamterZeitraumToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.GesamterZeitraumToolStripMenuItem.Name = "GesamterZeitraumToolStripMenuItem"
        Me.GesamterZeitraumToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.GesamterZeitraumToolStripMenuItem.Text = "&Gesamter Zeitraum"
        '
        'AlleInDiesemJahrToolStripMenuItem
        '
        Me.AlleInDiesemJahrToolStripMenuItem.Name = "AlleInDiesemJahrToolStripMenuItem"
        Me.AlleInDiesemJahrToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleInDiesemJahrToolStripMenuItem.Text = "Alle in diesem &Jahr"
        '
        'AlleImLetztenJahrToolStripMenuItem
        '
        Me.AlleImLetztenJahrToolStripMenuItem.Name = "AlleImLetztenJahrToolStripMenuItem"
        Me.AlleImLetztenJahrToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleImLetztenJahrToolStripMenuItem.Text = "Alle im &letzten Jahr"
        '
        'AlleInDiesemMonatToolStripMenuItem
        '
        Me.AlleInDiesemMonatToolStripMenuItem.Name = "AlleInDiesemMonatToolStripMenuItem"
        Me.AlleInDiesemMonatToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AlleInDiesemMonatToolStripMenuItem.Text = "Alle in diesem &Monat"
        '
        'AleImLetztenMonatToolStripMenuItem
        '
        Me.AleImLetztenMonatToolStripMenuItem.Name = "AleImLetztenMonatToolStripMenuItem"
        Me.AleImLetztenMonatToolStripMenuItem.Size = New System.Drawing.Size(221, 22)
        Me.AleImLetztenMonatToolStripMenuItem.Text = "Alle im l&etzten Monat"
        '
        'NützlicheLinksImInternetToolStripMenuItem
        '
        Me.NützlicheLinksImInternetToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GesetzestexteToolStripMenuItem, Me.BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem, Me.BGBToolStripMenuItem, Me.GBGToolStripMenuItem, Me.ToolStripMenuItem31, Me.ZinsenToolStripMenuItem, Me.BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem, Me.ToolStripMenuItem33, Me.BGBGesetzlZinssatzToolStripMenuItem, Me.ToolStripMenuItem34, Me.InfosZuZinsenToolStripMenuItem, Me.ZinsmethodenToolStripMenuItem, Me.BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem, Me.ToolStripMenuItem32, Me.InformationenZurSoftwareToolStripMenuItem, Me.Httpforderungsaufstellung367deToolStripMenuItem, Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem, Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem})
        Me.NützlicheLinksImInternetToolStripMenuItem.Name = "NützlicheLinksImInternetToolStripMenuItem"
        Me.NützlicheLinksImInternetToolStripMenuItem.Size = New System.Drawing.Size(133, 22)
        Me.NützlicheLinksImInternetToolStripMenuItem.Text = "Informationen (Links)"
        '
        'GesetzestexteToolStripMenuItem
        '
        Me.GesetzestexteToolStripMenuItem.Enabled = False
        Me.GesetzestexteToolStripMenuItem.Name = "GesetzestexteToolStripMenuItem"
        Me.GesetzestexteToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.GesetzestexteToolStripMenuItem.Text = "Gesetzestexte zur Anrechnung:"
        '
        'BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem
        '
        Me.BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem.Name = "BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem"
        Me.BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem.Text = "§ 366 BGB - Anrechnung der Leistung auf mehrere Forderungen"
        '
        'BGBToolStripMenuItem
        '
        Me.BGBToolStripMenuItem.Name = "BGBToolStripMenuItem"
        Me.BGBToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BGBToolStripMenuItem.Text = "§ 367 BGB - Anrechnung auf Zinsen und Kosten"
        '
        'GBGToolStripMenuItem
        '
        Me.GBGToolStripMenuItem.Name = "GBGToolStripMenuItem"
        Me.GBGToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.GBGToolStripMenuItem.Text = "§ 497 BGB - Verzug des Darlehensnehmers"
        '
        'ToolStripMenuItem31
        '
        Me.ToolStripMenuItem31.Name = "ToolStripMenuItem31"
        Me.ToolStripMenuItem31.Size = New System.Drawing.Size(409, 6)
        '
        'ZinsenToolStripMenuItem
        '
        Me.ZinsenToolStripMenuItem.Enabled = False
        Me.ZinsenToolStripMenuItem.Name = "ZinsenToolStripMenuItem"
        Me.ZinsenToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.ZinsenToolStripMenuItem.Text = "Gesetzestexte zu Zins-Höhe:"
        '
        'BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem
        '
        Me.BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem.Name = "BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem"
        Me.BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem.Text = "§ 288 BGB - Verzugszinsen und sonstiger Verzugsschaden"
        '
        'ToolStripMenuItem33
        '
        Me.ToolStripMenuItem33.Name = "ToolStripMenuItem33"
        Me.ToolStripMenuItem33.Size = New System.Drawing.Size(412, 26)
        Me.ToolStripMenuItem33.Text = "§ 247 BGB - Basiszinssatz"
        '
        'BGBGesetzlZinssatzToolStripMenuItem
        '
        Me.BGBGesetzlZinssatzToolStripMenuItem.Name = "BGBGesetzlZinssatzToolStripMenuItem"
        Me.BGBGesetzlZinssatzToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BGBGesetzlZinssatzToolStripMenuItem.Text = "§ 246 BGB - Gesetzl. Zinssatz"
        '
        'ToolStripMenuItem34
        '
        Me.ToolStripMenuItem34.Name = "ToolStripMenuItem34"
        Me.ToolStripMenuItem34.Size = New System.Drawing.Size(409, 6)
        '
        'InfosZuZinsenToolStripMenuItem
        '
        Me.InfosZuZinsenToolStripMenuItem.Enabled = False
        Me.InfosZuZinsenToolStripMenuItem.Image = CType(resources.GetObject("InfosZuZinsenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.InfosZuZinsenToolStripMenuItem.Name = "InfosZuZinsenToolStripMenuItem"
        Me.InfosZuZinsenToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.InfosZuZinsenToolStripMenuItem.Text = "Informationen zu Zinsen und Verzinsung:"
        '
        'ZinsmethodenToolStripMenuItem
        '
        Me.ZinsmethodenToolStripMenuItem.Name = "ZinsmethodenToolStripMenuItem"
        Me.ZinsmethodenToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.ZinsmethodenToolStripMenuItem.Text = "Zinsmethoden (act/act, 30/360, ...)"
        '
        'BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem
        '
        Me.BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem.Name = "BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem"
        Me.BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem.Text = "Basiszinssätze der EZB (Seite der Bundesbank)"
        '
        'ToolStripMenuItem32
        '
        Me.ToolStripMenuItem32.Name = "ToolStripMenuItem32"
        Me.ToolStripMenuItem32.Size = New System.Drawing.Size(409, 6)
        '
        'InformationenZurSoftwareToolStripMenuItem
        '
        Me.InformationenZurSoftwareToolStripMenuItem.Enabled = False
        Me.InformationenZurSoftwareToolStripMenuItem.Name = "InformationenZurSoftwareToolStripMenuItem"
        Me.InformationenZurSoftwareToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.InformationenZurSoftwareToolStripMenuItem.Text = "Informationen zur Software:"
        '
        'Httpforderungsaufstellung367deToolStripMenuItem
        '
        Me.Httpforderungsaufstellung367deToolStripMenuItem.Name = "Httpforderungsaufstellung367deToolStripMenuItem"
        Me.Httpforderungsaufstellung367deToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.Httpforderungsaufstellung367deToolStripMenuItem.Text = "https://produktseite.example"
        '
        'BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem
        '
        Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem.Enabled = False
        Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem.Name = "BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem"
        Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem.Text = "Bestellseite im Internet: "
        '
        'Httpsforderungsaufstellung367debestellungToolStripMenuItem
        '
        Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem.Image = CType(resources.GetObject("Httpsforderungsaufstellung367debestellungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem.Name = "Httpsforderungsaufstellung367debestellungToolStripMenuItem"
        Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem.Size = New System.Drawing.Size(412, 26)
        Me.Httpsforderungsaufstellung367debestellungToolStripMenuItem.Text = "https://produktseite.example/bestellung/"
        '
        'MenuHilfeToolStripMenuItem
        '
        Me.MenuHilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem, Me.OnlineFAQToolStripMenuItem, Me.VideosTutorialsImInterneToolStripMenuItem, Me.ToolStripMenuItem1, Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem, Me.ZinssätzeNach247ToolStripMenuItem, Me.ToolStripMenuItem23, Me.SupportmailSchreibenToolStripMenuItem, Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem, Me.DownloadseiteImInternetÖffnenToolStripMenuItem, Me.OnlineNachUpdatesSuchenToolStripMenuItem, Me.ToolStripMenuItem2, Me.FernwartungStartenToolStripMenuItem, Me.TeamviewerQuickSupportLadenToolStripMenuItem, Me.TeamviewerImInternetToolStripMenuItem, Me.ToolStripMenuItem11, Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem})
        Me.MenuHilfeToolStripMenuItem.Name = "MenuHilfeToolStripMenuItem"
        Me.MenuHilfeToolStripMenuItem.Size = New System.Drawing.Size(44, 22)
        Me.MenuHilfeToolStripMenuItem.Text = "&Hilfe"
        '
        'MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem
        '
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Image = CType(resources.GetObject("MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Name = "MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem"
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.ShortcutKeys = System.Windows.Forms.Keys.F1
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Text = "Allgemeine Dokumentation zur Forderungsaufstellung"
        '
        'OnlineFAQToolStripMenuItem
        '
        Me.OnlineFAQToolStripMenuItem.Name = "OnlineFAQToolStripMenuItem"
        Me.OnlineFAQToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.OnlineFAQToolStripMenuItem.Text = "Online - FAQ"
        '
        'VideosTutorialsImInterneToolStripMenuItem
        '
        Me.VideosTutorialsImInterneToolStripMenuItem.Image = CType(resources.GetObject("VideosTutorialsImInterneToolStripMenuItem.Image"), System.Drawing.Image)
        Me.VideosTutorialsImInterneToolStripMenuItem.Name = "VideosTutorialsImInterneToolStripMenuItem"
        Me.VideosTutorialsImInterneToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.VideosTutorialsImInterneToolStripMenuItem.Text = "Videos / Tutorials im Internet"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(474, 6)
        '
        'MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem
        '
        Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem.Name = "MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem"
        Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem.Text = "Musterfirma Softwareservice im Internet - www.softwarehaus.example"
        '
        'ZinssätzeNach247ToolStripMenuItem
        '
        Me.ZinssätzeNach247ToolStripMenuItem.Image = CType(resources.GetObject("ZinssätzeNach247ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ZinssätzeNach247ToolStripMenuItem.Name = "ZinssätzeNach247ToolStripMenuItem"
        Me.ZinssätzeNach247ToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.ZinssätzeNach247ToolStripMenuItem.Text = "Basiszinssätze und weitere Links im Internet"
        '
        'ToolStripMenuItem23
        '
        Me.ToolStripMenuItem23.Name = "ToolStripMenuItem23"
        Me.ToolStripMenuItem23.Size = New System.Drawing.Size(474, 6)
        '
        'SupportmailSchreibenToolStripMenuItem
        '
        Me.SupportmailSchreibenToolStripMenuItem.Image = CType(resources.GetObject("SupportmailSchreibenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SupportmailSchreibenToolStripMenuItem.Name = "SupportmailSchreibenToolStripMenuItem"
        Me.SupportmailSchreibenToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.SupportmailSchreibenToolStripMenuItem.Text = "Frage per E-Mail schicken"
        '
        'AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem
        '
        Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Image = CType(resources.GetObject("AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Name = "AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem"
        Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Text = "Aktuelle Forderungsaufstellung anonymisiert an Support schicken"
        '
        'DownloadseiteImInternetÖffnenToolStripMenuItem
        '
        Me.DownloadseiteImInternetÖffnenToolStripMenuItem.Image = CType(resources.GetObject("DownloadseiteImInternetÖffnenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DownloadseiteImInternetÖffnenToolStripMenuItem.Name = "DownloadseiteImInternetÖffnenToolStripMenuItem"
        Me.DownloadseiteImInternetÖffnenToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.DownloadseiteImInternetÖffnenToolStripMenuItem.Text = "Downloadseite im Internet öffnen (https://software.softwarehaus.example/soft/products/1/downl" &
    "oad/)"
        '
        'OnlineNachUpdatesSuchenToolStripMenuItem
        '
        Me.OnlineNachUpdatesSuchenToolStripMenuItem.Image = CType(resources.GetObject("OnlineNachUpdatesSuchenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.OnlineNachUpdatesSuchenToolStripMenuItem.Name = "OnlineNachUpdatesSuchenToolStripMenuItem"
        Me.OnlineNachUpdatesSuchenToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.OnlineNachUpdatesSuchenToolStripMenuItem.Text = "Aktuelle Release-Notes im Internet"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(474, 6)
        '
        'FernwartungStartenToolStripMenuItem
        '
        Me.FernwartungStartenToolStripMenuItem.Image = CType(resources.GetObject("FernwartungStartenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.FernwartungStartenToolStripMenuItem.Name = "FernwartungStartenToolStripMenuItem"
        Me.FernwartungStartenToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.FernwartungStartenToolStripMenuItem.Text = "Fernwartung Sitzung starten"
        '
        'TeamviewerQuickSupportLadenToolStripMenuItem
        '
        Me.TeamviewerQuickSupportLadenToolStripMenuItem.Image = CType(resources.GetObject("TeamviewerQuickSupportLadenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.TeamviewerQuickSupportLadenToolStripMenuItem.Name = "TeamviewerQuickSupportLadenToolStripMenuItem"
        Me.TeamviewerQuickSupportLadenToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.TeamviewerQuickSupportLadenToolStripMenuItem.Text = "Teamviewer Quick Support laden"
        '
        'TeamviewerImInternetToolStripMenuItem
        '
        Me.TeamviewerImInternetToolStripMenuItem.Name = "TeamviewerImInternetToolStripMenuItem"
        Me.TeamviewerImInternetToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.TeamviewerImInternetToolStripMenuItem.Text = "Teamviewer im Internet"
        '
        'ToolStripMenuItem11
        '
        Me.ToolStripMenuItem11.Name = "ToolStripMenuItem11"
        Me.ToolStripMenuItem11.Size = New System.Drawing.Size(474, 6)
        '
        'MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem
        '
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Image = CType(resources.GetObject("MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Image"), System.Drawing.Image)
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Name = "MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem"
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Text = "Über Forderungsaufstellung nach § 367"
        '
        'AccordionControl1
        '
        Me.AccordionControl1.Dock = System.Windows.Forms.DockStyle.Left
        Me.AccordionControl1.Elements.AddRange(New DevExpress.XtraBars.Navigation.AccordionControlElement() {Me.AccordionControlElement1})
        Me.AccordionControl1.Location = New System.Drawing.Point(0, 76)
        Me.AccordionControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.AccordionControl1.Name = "AccordionControl1"
        Me.AccordionControl1.OptionsMinimizing.State = DevExpress.XtraBars.Navigation.AccordionControlState.Minimized
        Me.AccordionControl1.ScrollBarMode = DevExpress.XtraBars.Navigation.ScrollBarMode.Touch
        Me.AccordionControl1.Size = New System.Drawing.Size(40, 366)
        Me.AccordionControl1.TabIndex = 1
        Me.AccordionControl1.ViewType = DevExpress.XtraBars.Navigation.AccordionControlViewType.HamburgerMenu
        '
        'AccordionControlElement1
        '
        Me.AccordionControlElement1.Name = "AccordionControlElement1"
        Me.AccordionControlElement1.Text = "Element1"
        '
        'FluentDesignFormControl1
        '
        Me.FluentDesignFormControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.FluentDesignFormControl1.FluentDesignForm = Me
        Me.FluentDesignFormControl1.Location = New System.Drawing.Point(0, 0)
        Me.FluentDesignFormControl1.Margin = New System.Windows.Forms.Padding(2)
        Me.FluentDesignFormControl1.Name = "FluentDesignFormControl1"
        Me.FluentDesignFormControl1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.FluentDesignFormControl1.Size = New System.Drawing.Size(927, 27)
        Me.FluentDesignFormControl1.TabIndex = 2
        Me.FluentDesignFormControl1.TabStop = False
        '
        'BarManager1
        '
        Me.BarManager1.Bars.AddRange(New DevExpress.XtraBars.Bar() {Me.Bar1, Me.Bar2, Me.Bar3})
        Me.BarManager1.DockControls.Add(Me.barDockControlTop)
        Me.BarManager1.DockControls.Add(Me.barDockControlBottom)
        Me.BarManager1.DockControls.Add(Me.barDockControlLeft)
        Me.BarManager1.DockControls.Add(Me.barDockControlRight)
        Me.BarManager1.Form = Me
        Me.BarManager1.MainMenu = Me.Bar2
        Me.BarManager1.StatusBar = Me.Bar3
        '
        'Bar1
        '
        Me.Bar1.BarName = "Befehle"
        Me.Bar1.DockCol = 0
        Me.Bar1.DockRow = 1
        Me.Bar1.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar1.OptionsBar.UseWholeRow = True
        Me.Bar1.Text = "Befehle"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Hauptmenü"
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Hauptmenü"
        '
        'Bar3
        '
        Me.Bar3.BarName = "Statusleiste"
        Me.Bar3.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Bottom
        Me.Bar3.DockCol = 0
        Me.Bar3.DockRow = 0
        Me.Bar3.DockStyle = DevExpress.XtraBars.BarDockStyle.Bottom
        Me.Bar3.OptionsBar.AllowQuickCustomization = False
        Me.Bar3.OptionsBar.DrawDragBorder = False
        Me.Bar3.OptionsBar.UseWholeRow = True
        Me.Bar3.Text = "Statusleiste"
        '
        'barDockControlTop
        '
        Me.barDockControlTop.CausesValidation = False
        Me.barDockControlTop.Dock = System.Windows.Forms.DockStyle.Top
        Me.barDockControlTop.Location = New System.Drawing.Point(0, 27)
        Me.barDockControlTop.Manager = Me.BarManager1
        Me.barDockControlTop.Size = New System.Drawing.Size(927, 49)
        '
        'barDockControlBottom
        '
        Me.barDockControlBottom.CausesValidation = False
        Me.barDockControlBottom.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.barDockControlBottom.Location = New System.Drawing.Point(0, 442)
        Me.barDockControlBottom.Manager = Me.BarManager1
        Me.barDockControlBottom.Size = New System.Drawing.Size(927, 23)
        '
        'barDockControlLeft
        '
        Me.barDockControlLeft.CausesValidation = False
        Me.barDockControlLeft.Dock = System.Windows.Forms.DockStyle.Left
        Me.barDockControlLeft.Location = New System.Drawing.Point(0, 76)
        Me.barDockControlLeft.Manager = Me.BarManager1
        Me.barDockControlLeft.Size = New System.Drawing.Size(0, 366)
        '
        'barDockControlRight
        '
        Me.barDockControlRight.CausesValidation = False
        Me.barDockControlRight.Dock = System.Windows.Forms.DockStyle.Right
        Me.barDockControlRight.Location = New System.Drawing.Point(927, 76)
        Me.barDockControlRight.Manager = Me.BarManager1
        Me.barDockControlRight.Size = New System.Drawing.Size(0, 366)
        '
        'dxMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(927, 465)
        Me.ControlContainer = Me.FluentDesignFormContainer1
        Me.Controls.Add(Me.FluentDesignFormContainer1)
        Me.Controls.Add(Me.AccordionControl1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.FluentDesignFormControl1)
        Me.FluentDesignFormControl = Me.FluentDesignFormControl1
        Me.Margin = New System.Windows.Forms.Padding(2)
        Me.Name = "dxMain"
        Me.NavigationControl = Me.AccordionControl1
        Me.Text = "Forderungsaufstellung 367 - ..."
        Me.FluentDesignFormContainer1.ResumeLayout(False)
        Me.FluentDesignFormContainer1.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        CType(Me.AccordionControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.FluentDesignFormControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
