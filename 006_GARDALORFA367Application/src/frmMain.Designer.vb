Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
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
        Me.BuchungenImportierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.MenuDatenGläubigerBvSToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.AktuelleReleaseNotesImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.FernwartungStartenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamviewerQuickSupportLadenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TeamviewerImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StapelÄnderungenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AlleBuchungenLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVFormatspeziellerImportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CSVDateiToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuchungstexteUndImportfilterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HFÜberBasiszins9ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FKÜberBasiszins9ProzentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinstageAct360ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinstageAct365ToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.VerzinsungstagToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagDerFälligkeitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TagDerZahlungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WiedervorlageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.WVLDatumToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripTextBoxWVL = New System.Windows.Forms.ToolStripTextBox()
        Me.VorlagenEMailsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem36 = New System.Windows.Forms.ToolStripSeparator()
        Me.AuswahllistenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLabelConnect = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelUser = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelFullname = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelUserID = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelConfig = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelConfigFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelEzbFile = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDate = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDebugInfo = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDebugInfo2 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusLabelDebugInfo3 = New System.Windows.Forms.ToolStripStatusLabel()
        Me.statusLabelUpdateSupportService = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusUpdateSupportDays = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripProgressBar1 = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripStatusLabelDownloadStatus = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripStatusLabelProgramVersion = New System.Windows.Forms.ToolStripStatusLabel()
        Me.cmsHeader = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnsichtToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.KopfdatenAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfosToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem25 = New System.Windows.Forms.ToolStripSeparator()
        Me.KopfdatenImFormularBearbeitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsInfos = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnsichtToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfosAnzeigenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem26 = New System.Windows.Forms.ToolStripSeparator()
        Me.AuswählenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XAlleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeineToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem28 = New System.Windows.Forms.ToolStripSeparator()
        Me.ÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.XÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem29 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktuelleBuchungÜbernehmenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem30 = New System.Windows.Forms.ToolStripSeparator()
        Me.AktuelleBuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmsJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AnsichtToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.JournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AutomatischeBuchungenZahlungsplanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ForderungsUZinskontenZinsverjährungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsverjährungHFToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ZinsverjährungKostenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem27 = New System.Windows.Forms.ToolStripSeparator()
        Me.KopfdatenAnzeigenToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.InfosVorliegendeBuchungenMemoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SplitContainerAlles = New System.Windows.Forms.SplitContainer()
        Me.PanelKopfDaten = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtInSachen = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtAktenzeichen = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.txtGläubiger = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.txtSchuldner = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.txtHauptforderung = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.txtZinssatzHF = New System.Windows.Forms.TextBox()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.txtZinssatzFestgKosten = New System.Windows.Forms.TextBox()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.txtZinstage = New System.Windows.Forms.TextBox()
        Me.lblObjekt = New System.Windows.Forms.Label()
        Me.txtObjekt = New System.Windows.Forms.TextBox()
        Me.lblMieternummer = New System.Windows.Forms.Label()
        Me.txtMieternummer = New System.Windows.Forms.TextBox()
        Me.lblVertragsNummer = New System.Windows.Forms.Label()
        Me.txtVertragsnummer = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.LinkAktePfad = New System.Windows.Forms.LinkLabel()
        Me.btnAktePfad = New DevExpress.XtraEditors.SimpleButton()
        Me.btnTeamviewer = New System.Windows.Forms.Button()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.SplitContainerMain = New System.Windows.Forms.SplitContainer()
        Me.PanelNewStandard = New Global.GARDALOR.FA367.Application.UcPanelNewStandard()
        Me.PanelNewPremium = New Global.GARDALOR.FA367.Application.UcPanelNewPremium()
        Me.UcViewJournal1 = New Global.GARDALOR.FA367.Application.ucViewJournal()
        Me.UcViewAccountOverview1 = New Global.GARDALOR.FA367.Application.ucViewAccountOverview()
        Me.UcViewInterestExpiration1 = New Global.GARDALOR.FA367.Application.ucViewInterestExpiration()
        Me.UcViewRegularPostings1 = New Global.GARDALOR.FA367.Application.ucViewRegularPostings()
        Me.UcViewDocuments1 = New Global.GARDALOR.FA367.Application.ucViewDocuments()
        Me.SplitContainerInfoDocuments = New System.Windows.Forms.SplitContainer()
        Me.SplitContainerInfos = New System.Windows.Forms.SplitContainer()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DataGridViewSuggestedPostings = New System.Windows.Forms.DataGridView()
        Me.btnSelectAll = New System.Windows.Forms.Button()
        Me.btnSelectNone = New System.Windows.Forms.Button()
        Me.btnImportSuggestions = New System.Windows.Forms.Button()
        Me.btnDeleteSuggestions = New System.Windows.Forms.Button()
        Me.PanelMemo = New System.Windows.Forms.Panel()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.picCloseMemo = New System.Windows.Forms.PictureBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.cmsHeader.SuspendLayout()
        Me.cmsInfos.SuspendLayout()
        Me.cmsJournal.SuspendLayout()
        CType(Me.SplitContainerAlles, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerAlles.Panel1.SuspendLayout()
        Me.SplitContainerAlles.Panel2.SuspendLayout()
        Me.SplitContainerAlles.SuspendLayout()
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerMain.Panel1.SuspendLayout()
        Me.SplitContainerMain.Panel2.SuspendLayout()
        Me.SplitContainerMain.SuspendLayout()
        CType(Me.SplitContainerInfoDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerInfoDocuments.Panel1.SuspendLayout()
        Me.SplitContainerInfoDocuments.Panel2.SuspendLayout()
        Me.SplitContainerInfoDocuments.SuspendLayout()
        CType(Me.SplitContainerInfos, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerInfos.Panel1.SuspendLayout()
        Me.SplitContainerInfos.Panel2.SuspendLayout()
        Me.SplitContainerInfos.SuspendLayout()
        Me.PanelKopfDaten.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DataGridViewSuggestedPostings, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelMemo.SuspendLayout()
        CType(Me.picCloseMemo, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.MenuStrip1.ImageScalingSize = New System.Drawing.Size(20, 20)
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDateiToolStripMenuItem, Me.MenuBuchungenToolStripMenuItem, Me.MenuDatenToolStripMenuItem, Me.MenuAnsichtToolStripMenuItem, Me.MenuExtrasToolStripMenuItem, Me.EmpfehlungToolStripMenuItem, Me.MenuBearbeitenToolStripMenuItem, Me.FilterToolStripMenuItem, Me.NützlicheLinksImInternetToolStripMenuItem, Me.MenuHilfeToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Padding = New System.Windows.Forms.Padding(4, 1, 0, 1)
        Me.MenuStrip1.Size = New System.Drawing.Size(1200, 24)
        Me.MenuStrip1.TabIndex = 0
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
        Me.MenuBuchungenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JournalbuchungToolStripMenuItem, Me.MenuBuchungenNeueToolStripMenuItem, Me.ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem, Me.MenuBuchungenNeueStandardbuchungToolStripMenuItem, Me.MenuBuchungDuplizierenToolStripMenuItem, Me.MenuBuchungBearbeitenToolStripMenuItem, Me.MenuBuchungLöschenToolStripMenuItem, Me.MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem, Me.ToolStripMenuItem10, Me.AutomatisierteÄnderungenToolStripMenuItem, Me.BuchungenImportierenToolStripMenuItem, Me.StapelÄnderungenToolStripMenuItem, Me.AlleBuchungenLöschenToolStripMenuItem,  Me.ToolStripMenuItem16, Me.RegelmäßigeBuchungToolStripMenuItem, Me.MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem, Me.MenuBuchungenAutomatischeDuplizierenToolStripMenuItem, Me.MenuBuchungenAutomatischeBearbeitenToolStripMenuItem, Me.MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem, Me.ToolStripMenuItem5, Me.MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem})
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
        'BuchungenImportierenToolStripMenuItem
        '
        Me.BuchungenImportierenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CSVToolStripMenuItem, Me.CSVFormatspeziellerImportToolStripMenuItem, Me.CSVDateiToolStripMenuItem, Me.BuchungstexteUndImportfilterToolStripMenuItem})
        Me.BuchungenImportierenToolStripMenuItem.Name = "BuchungenImportierenToolStripMenuItem"
        Me.BuchungenImportierenToolStripMenuItem.Size = New System.Drawing.Size(418, 26)
        Me.BuchungenImportierenToolStripMenuItem.Text = "Buchungen &Importieren..."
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
        Me.MenuDatenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDatenGläubigerToolStripMenuItem, Me.MenuDatenSchuldnerToolStripMenuItem, Me.MenuDatenImFormularBearbeitenToolStripMenuItem, Me.ToolStripMenuItem18, Me.MenuDatenFENVODORDatenToolStripMenuItem, Me.ToolStripMenuItem6, Me.MenuDatenZinsmethodeToolStripMenuItem, Me.MenuDatenZinstageToolStripMenuItem, Me.VerzinsungstagToolStripMenuItem,  Me.ToolStripMenuItem21, Me.AktenVerzeichnisToolStripMenuItem, Me.WiedervorlageToolStripMenuItem})
        Me.MenuDatenToolStripMenuItem.Name = "MenuDatenToolStripMenuItem"
        Me.MenuDatenToolStripMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.T), System.Windows.Forms.Keys)
        Me.MenuDatenToolStripMenuItem.Size = New System.Drawing.Size(50, 22)
        Me.MenuDatenToolStripMenuItem.Text = "Da&ten"
        '
        'MenuDatenGläubigerToolStripMenuItem
        '
        Me.MenuDatenGläubigerToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuDatenGläubigerFENVODORToolStripMenuItem, Me.MenuDatenGläubigerBvSToolStripMenuItem, Me.MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2})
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
        'MenuDatenGläubigerBvSToolStripMenuItem
        '
        Me.MenuDatenGläubigerBvSToolStripMenuItem.CheckOnClick = True
        Me.MenuDatenGläubigerBvSToolStripMenuItem.Enabled = False
        Me.MenuDatenGläubigerBvSToolStripMenuItem.Name = "MenuDatenGläubigerBvSToolStripMenuItem"
        Me.MenuDatenGläubigerBvSToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.MenuDatenGläubigerBvSToolStripMenuItem.Text = "Ostanstalt"
        Me.MenuDatenGläubigerBvSToolStripMenuItem.Visible = False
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
        Me.HauptforderungToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HFÜberBasiszins5ProzentToolStripMenuItem, Me.HFÜberBasiszins8ProzentToolStripMenuItem, Me.HFÜberBasiszins9ProzentToolStripMenuItem,  Me.HFVerzinsungBenutzerdefiniertToolStripMenuItem})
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
        Me.VerzinslicheKostenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FKÜberBasiszins5ProzentToolStripMenuItem, Me.FKÜberBasiszins8ProzentToolStripMenuItem, Me.FKÜberBasiszins9ProzentToolStripMenuItem,  Me.FKVerzinsungBenutzerdefiniertToolStripMenuItem})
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
        Me.MenuDatenZinstageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ZinstageActAct365ToolStripMenuItem, Me.Zinstage360ToolStripMenuItem, Me.ZinstageAct360ToolStripMenuItem, Me.ZinstageAct365ToolStripMenuItem})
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
        Me.MenuExtrasToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem, Me.BasiszinssätzeImInternetToolStripMenuItem, Me.ZinstagGrundeinstellungToolStripMenuItem, Me.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem, Me.ToolStripMenuItem9, Me.AufUpdatesPrüfenToolStripMenuItem, Me.ToolStripMenuItem17, Me.OptionenToolStripMenuItem, Me.AnwaltsdatenSpeicherortToolStripMenuItem, Me.VorlagenMahnschreibenToolStripMenuItem, Me.VorlagenEMailsToolStripMenuItem, Me.ToolStripMenuItem36, Me.AuswahllistenToolStripMenuItem,  Me.KonfigurationToolStripMenuItem, Me.TrennStrich2ToolStripMenuItem, Me.AutomatisierteÄnderungenImJournalToolStripMenuItem, Me.NeuberechnenDebuggingToolStripMenuItem, Me.TemporäreBuchungWiederEinfügenToolStripMenuItem, Me.ToolStripMenuItem24, Me.LizenzToolStripMenuItem, Me.LizenznummerEintragenToolStripMenuItem, Me.WeitereVollversionBestellenToolStripMenuItem, Me.BestellseiteImInternetToolStripMenuItem, Me.LizenzbedingungenToolStripMenuItem})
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
        Me.MenuHilfeToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem, Me.OnlineFAQToolStripMenuItem, Me.VideosTutorialsImInterneToolStripMenuItem, Me.ToolStripMenuItem1, Me.MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem, Me.MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem,  Me.ZinssätzeNach247ToolStripMenuItem, Me.ToolStripMenuItem23, Me.SupportmailSchreibenToolStripMenuItem, Me.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem, Me.DownloadseiteImInternetÖffnenToolStripMenuItem, Me.AktuelleReleaseNotesImInternetToolStripMenuItem, Me.ToolStripMenuItem2, Me.FernwartungStartenToolStripMenuItem, Me.TeamviewerQuickSupportLadenToolStripMenuItem, Me.TeamviewerImInternetToolStripMenuItem, Me.ToolStripMenuItem11, Me.MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem})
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
        'AktuelleReleaseNotesImInternetToolStripMenuItem
        '
        Me.AktuelleReleaseNotesImInternetToolStripMenuItem.Image = CType(resources.GetObject("OnlineNachUpdatesSuchenToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AktuelleReleaseNotesImInternetToolStripMenuItem.Name = "AktuelleReleaseNotesImInternetToolStripMenuItem"
        Me.AktuelleReleaseNotesImInternetToolStripMenuItem.Size = New System.Drawing.Size(477, 26)
        Me.AktuelleReleaseNotesImInternetToolStripMenuItem.Text = "Aktuelle Release-Notes im Internet"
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
        'StapelÄnderungenToolStripMenuItem
        '
        Me.StapelÄnderungenToolStripMenuItem.Name = "StapelÄnderungenToolStripMenuItem"
        Me.StapelÄnderungenToolStripMenuItem.Text = "Stapeländerungen..."
        '
        'AlleBuchungenLöschenToolStripMenuItem
        '
        Me.AlleBuchungenLöschenToolStripMenuItem.Tag = "Posting"
        Me.AlleBuchungenLöschenToolStripMenuItem.Name = "AlleBuchungenLöschenToolStripMenuItem"
        Me.AlleBuchungenLöschenToolStripMenuItem.Text = "Alle Buchungen löschen"
        '
        'CSVToolStripMenuItem
        '
        Me.CSVToolStripMenuItem.Name = "CSVToolStripMenuItem"
        Me.CSVToolStripMenuItem.Text = "CSV-Datei (Standardformat)..."
        '
        'CSVFormatspeziellerImportToolStripMenuItem
        '
        Me.CSVFormatspeziellerImportToolStripMenuItem.Name = "CSVFormatspeziellerImportToolStripMenuItem"
        Me.CSVFormatspeziellerImportToolStripMenuItem.Text = "CSV-Format (spezieller Import)..."
        '
        'CSVDateiToolStripMenuItem
        '
        Me.CSVDateiToolStripMenuItem.Name = "CSVDateiToolStripMenuItem"
        Me.CSVDateiToolStripMenuItem.Text = "CSV-Datei (gespeicherte Importdefinition)..."
        '
        'BuchungstexteUndImportfilterToolStripMenuItem
        '
        Me.BuchungstexteUndImportfilterToolStripMenuItem.Name = "BuchungstexteUndImportfilterToolStripMenuItem"
        Me.BuchungstexteUndImportfilterToolStripMenuItem.Text = "Buchungstexte und Importfilter..."
        '
        'HFÜberBasiszins9ProzentToolStripMenuItem
        '
        Me.HFÜberBasiszins9ProzentToolStripMenuItem.CheckOnClick = True
        Me.HFÜberBasiszins9ProzentToolStripMenuItem.Name = "HFÜberBasiszins9ProzentToolStripMenuItem"
        Me.HFÜberBasiszins9ProzentToolStripMenuItem.Text = "&9% über Basiszins"
        '
        'FKÜberBasiszins9ProzentToolStripMenuItem
        '
        Me.FKÜberBasiszins9ProzentToolStripMenuItem.CheckOnClick = True
        Me.FKÜberBasiszins9ProzentToolStripMenuItem.Name = "FKÜberBasiszins9ProzentToolStripMenuItem"
        Me.FKÜberBasiszins9ProzentToolStripMenuItem.Text = "&9% über Basiszins"
        '
        'ZinstageAct360ToolStripMenuItem
        '
        Me.ZinstageAct360ToolStripMenuItem.Name = "ZinstageAct360ToolStripMenuItem"
        Me.ZinstageAct360ToolStripMenuItem.Text = "360 Tage (act/360)"
        '
        'ZinstageAct365ToolStripMenuItem
        '
        Me.ZinstageAct365ToolStripMenuItem.Name = "ZinstageAct365ToolStripMenuItem"
        Me.ZinstageAct365ToolStripMenuItem.Text = "365 Tage (act/365)"
        '
        'VerzinsungstagToolStripMenuItem
        '
        Me.VerzinsungstagToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TagDerFälligkeitToolStripMenuItem, Me.TagDerZahlungToolStripMenuItem})
        Me.VerzinsungstagToolStripMenuItem.Name = "VerzinsungstagToolStripMenuItem"
        Me.VerzinsungstagToolStripMenuItem.Text = "Verzinsungstag"
        '
        'TagDerFälligkeitToolStripMenuItem
        '
        Me.TagDerFälligkeitToolStripMenuItem.Checked = True
        Me.TagDerFälligkeitToolStripMenuItem.CheckOnClick = True
        Me.TagDerFälligkeitToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.TagDerFälligkeitToolStripMenuItem.Name = "TagDerFälligkeitToolStripMenuItem"
        Me.TagDerFälligkeitToolStripMenuItem.Text = "Tag der Fälligkeit"
        '
        'TagDerZahlungToolStripMenuItem
        '
        Me.TagDerZahlungToolStripMenuItem.CheckOnClick = True
        Me.TagDerZahlungToolStripMenuItem.Name = "TagDerZahlungToolStripMenuItem"
        Me.TagDerZahlungToolStripMenuItem.Text = "Tag der Zahlung"
        '
        'WiedervorlageToolStripMenuItem
        '
        Me.WiedervorlageToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WVLDatumToolStripMenuItem, Me.ToolStripTextBoxWVL})
        Me.WiedervorlageToolStripMenuItem.Name = "WiedervorlageToolStripMenuItem"
        Me.WiedervorlageToolStripMenuItem.Text = "Wiedervorlage"
        '
        'WVLDatumToolStripMenuItem
        '
        Me.WVLDatumToolStripMenuItem.Name = "WVLDatumToolStripMenuItem"
        Me.WVLDatumToolStripMenuItem.Text = "WVL-Datum:"
        '
        'ToolStripTextBoxWVL
        '
        Me.ToolStripTextBoxWVL.Name = "ToolStripTextBoxWVL"
        Me.ToolStripTextBoxWVL.Size = New System.Drawing.Size(100, 23)
        '
        'VorlagenEMailsToolStripMenuItem
        '
        Me.VorlagenEMailsToolStripMenuItem.Name = "VorlagenEMailsToolStripMenuItem"
        Me.VorlagenEMailsToolStripMenuItem.Text = "Vorlagen E-Mails"
        '
        'ToolStripMenuItem36
        '
        Me.ToolStripMenuItem36.Name = "ToolStripMenuItem36"
        '
        'AuswahllistenToolStripMenuItem
        '
        Me.AuswahllistenToolStripMenuItem.Name = "AuswahllistenToolStripMenuItem"
        Me.AuswahllistenToolStripMenuItem.Text = "Auswahllisten"
        '
        'MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem
        '
        Me.MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem.Visible = False
        Me.MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem.Name = "MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem"
        Me.MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem.Text = "Musterfirma Softwareservice im Internet - www.softwarehaus.example"
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLabelConnect, Me.StatusLabelUser, Me.StatusLabelFullname, Me.StatusLabelUserID, Me.StatusLabelConfig, Me.StatusLabelConfigFile, Me.StatusLabelEzbFile, Me.StatusLabelDate, Me.StatusLabelDebugInfo, Me.StatusLabelDebugInfo2, Me.StatusLabelDebugInfo3, Me.statusLabelUpdateSupportService, Me.ToolStripStatusUpdateSupportDays, Me.ToolStripProgressBar1, Me.ToolStripStatusLabelDownloadStatus, Me.ToolStripStatusLabelProgramVersion})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 738)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1200, 22)
        Me.StatusStrip1.TabIndex = 2
        '
        'StatusLabelConnect
        '
        Me.StatusLabelConnect.Name = "StatusLabelConnect"
        '
        'StatusLabelUser
        '
        Me.StatusLabelUser.Name = "StatusLabelUser"
        '
        'StatusLabelFullname
        '
        Me.StatusLabelFullname.Name = "StatusLabelFullname"
        '
        'StatusLabelUserID
        '
        Me.StatusLabelUserID.Name = "StatusLabelUserID"
        '
        'StatusLabelConfig
        '
        Me.StatusLabelConfig.Name = "StatusLabelConfig"
        '
        'StatusLabelConfigFile
        '
        Me.StatusLabelConfigFile.Name = "StatusLabelConfigFile"
        '
        'StatusLabelEzbFile
        '
        Me.StatusLabelEzbFile.Name = "StatusLabelEzbFile"
        '
        'StatusLabelDate
        '
        Me.StatusLabelDate.Name = "StatusLabelDate"
        '
        'StatusLabelDebugInfo
        '
        Me.StatusLabelDebugInfo.Name = "StatusLabelDebugInfo"
        '
        'StatusLabelDebugInfo2
        '
        Me.StatusLabelDebugInfo2.Name = "StatusLabelDebugInfo2"
        '
        'StatusLabelDebugInfo3
        '
        Me.StatusLabelDebugInfo3.Name = "StatusLabelDebugInfo3"
        '
        'statusLabelUpdateSupportService
        '
        Me.statusLabelUpdateSupportService.Name = "statusLabelUpdateSupportService"
        '
        'ToolStripStatusUpdateSupportDays
        '
        Me.ToolStripStatusUpdateSupportDays.Name = "ToolStripStatusUpdateSupportDays"
        '
        'ToolStripProgressBar1
        '
        Me.ToolStripProgressBar1.Name = "ToolStripProgressBar1"
        Me.ToolStripProgressBar1.Size = New System.Drawing.Size(100, 16)
        Me.ToolStripProgressBar1.Visible = False
        '
        'ToolStripStatusLabelDownloadStatus
        '
        Me.ToolStripStatusLabelDownloadStatus.Name = "ToolStripStatusLabelDownloadStatus"
        '
        'ToolStripStatusLabelProgramVersion
        '
        Me.ToolStripStatusLabelProgramVersion.Name = "ToolStripStatusLabelProgramVersion"
        '
        'cmsHeader
        '
        Me.cmsHeader.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnsichtToolStripMenuItem1, Me.ToolStripMenuItem25, Me.KopfdatenImFormularBearbeitenToolStripMenuItem})
        Me.cmsHeader.Name = "cmsHeader"
        '
        'AnsichtToolStripMenuItem1
        '
        Me.AnsichtToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KopfdatenAnzeigenToolStripMenuItem, Me.InfosToolStripMenuItem})
        Me.AnsichtToolStripMenuItem1.Name = "AnsichtToolStripMenuItem1"
        Me.AnsichtToolStripMenuItem1.Text = "Ansicht"
        '
        'KopfdatenAnzeigenToolStripMenuItem
        '
        Me.KopfdatenAnzeigenToolStripMenuItem.Checked = True
        Me.KopfdatenAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KopfdatenAnzeigenToolStripMenuItem.Name = "KopfdatenAnzeigenToolStripMenuItem"
        Me.KopfdatenAnzeigenToolStripMenuItem.Text = "Kopfdaten anzeigen"
        '
        'InfosToolStripMenuItem
        '
        Me.InfosToolStripMenuItem.Name = "InfosToolStripMenuItem"
        Me.InfosToolStripMenuItem.Text = "Infos (Vorliegende Buchungen, Memo)"
        '
        'ToolStripMenuItem25
        '
        Me.ToolStripMenuItem25.Name = "ToolStripMenuItem25"
        '
        'KopfdatenImFormularBearbeitenToolStripMenuItem
        '
        Me.KopfdatenImFormularBearbeitenToolStripMenuItem.Name = "KopfdatenImFormularBearbeitenToolStripMenuItem"
        Me.KopfdatenImFormularBearbeitenToolStripMenuItem.Text = "Daten im Formular bearbeiten"
        '
        'cmsInfos
        '
        Me.cmsInfos.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnsichtToolStripMenuItem2, Me.ToolStripMenuItem26, Me.AuswählenToolStripMenuItem, Me.ToolStripMenuItem28, Me.ÜbernehmenToolStripMenuItem, Me.LöschenToolStripMenuItem1})
        Me.cmsInfos.Name = "cmsInfos"
        '
        'AnsichtToolStripMenuItem2
        '
        Me.AnsichtToolStripMenuItem2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.InfosAnzeigenToolStripMenuItem})
        Me.AnsichtToolStripMenuItem2.Name = "AnsichtToolStripMenuItem2"
        Me.AnsichtToolStripMenuItem2.Text = "Ansicht"
        '
        'InfosAnzeigenToolStripMenuItem
        '
        Me.InfosAnzeigenToolStripMenuItem.Checked = True
        Me.InfosAnzeigenToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.InfosAnzeigenToolStripMenuItem.Name = "InfosAnzeigenToolStripMenuItem"
        Me.InfosAnzeigenToolStripMenuItem.Text = "Infos anzeigen"
        '
        'ToolStripMenuItem26
        '
        Me.ToolStripMenuItem26.Name = "ToolStripMenuItem26"
        '
        'AuswählenToolStripMenuItem
        '
        Me.AuswählenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XAlleToolStripMenuItem, Me.KeineToolStripMenuItem})
        Me.AuswählenToolStripMenuItem.Name = "AuswählenToolStripMenuItem"
        Me.AuswählenToolStripMenuItem.Text = "Auswählen"
        '
        'XAlleToolStripMenuItem
        '
        Me.XAlleToolStripMenuItem.Name = "XAlleToolStripMenuItem"
        Me.XAlleToolStripMenuItem.Text = "Alle"
        '
        'KeineToolStripMenuItem
        '
        Me.KeineToolStripMenuItem.Name = "KeineToolStripMenuItem"
        Me.KeineToolStripMenuItem.Text = "Keine"
        '
        'ToolStripMenuItem28
        '
        Me.ToolStripMenuItem28.Name = "ToolStripMenuItem28"
        '
        'ÜbernehmenToolStripMenuItem
        '
        Me.ÜbernehmenToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.XÜbernehmenToolStripMenuItem, Me.ToolStripMenuItem29, Me.AktuelleBuchungÜbernehmenToolStripMenuItem})
        Me.ÜbernehmenToolStripMenuItem.Name = "ÜbernehmenToolStripMenuItem"
        Me.ÜbernehmenToolStripMenuItem.Text = "Übernehmen"
        '
        'XÜbernehmenToolStripMenuItem
        '
        Me.XÜbernehmenToolStripMenuItem.Name = "XÜbernehmenToolStripMenuItem"
        Me.XÜbernehmenToolStripMenuItem.Text = "Ausgewählte (X) übernehmen"
        '
        'ToolStripMenuItem29
        '
        Me.ToolStripMenuItem29.Name = "ToolStripMenuItem29"
        '
        'AktuelleBuchungÜbernehmenToolStripMenuItem
        '
        Me.AktuelleBuchungÜbernehmenToolStripMenuItem.Name = "AktuelleBuchungÜbernehmenToolStripMenuItem"
        Me.AktuelleBuchungÜbernehmenToolStripMenuItem.Text = "Aktuelle Buchung übernehmen"
        '
        'LöschenToolStripMenuItem1
        '
        Me.LöschenToolStripMenuItem1.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LöschenToolStripMenuItem, Me.ToolStripMenuItem30, Me.AktuelleBuchungLöschenToolStripMenuItem})
        Me.LöschenToolStripMenuItem1.Name = "LöschenToolStripMenuItem1"
        Me.LöschenToolStripMenuItem1.Text = "Löschen"
        '
        'LöschenToolStripMenuItem
        '
        Me.LöschenToolStripMenuItem.Name = "LöschenToolStripMenuItem"
        Me.LöschenToolStripMenuItem.Text = "Ausgewählte (X) löschen"
        '
        'ToolStripMenuItem30
        '
        Me.ToolStripMenuItem30.Name = "ToolStripMenuItem30"
        '
        'AktuelleBuchungLöschenToolStripMenuItem
        '
        Me.AktuelleBuchungLöschenToolStripMenuItem.Name = "AktuelleBuchungLöschenToolStripMenuItem"
        Me.AktuelleBuchungLöschenToolStripMenuItem.Text = "Aktuelle Buchung löschen"
        '
        'cmsJournal
        '
        Me.cmsJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AnsichtToolStripMenuItem})
        Me.cmsJournal.Name = "cmsJournal"
        '
        'AnsichtToolStripMenuItem
        '
        Me.AnsichtToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.JournalToolStripMenuItem, Me.AutomatischeBuchungenZahlungsplanToolStripMenuItem, Me.ForderungsUZinskontenZinsverjährungToolStripMenuItem, Me.ZinsverjährungHFToolStripMenuItem, Me.ZinsverjährungKostenToolStripMenuItem, Me.ToolStripMenuItem27, Me.KopfdatenAnzeigenToolStripMenuItem1, Me.InfosVorliegendeBuchungenMemoToolStripMenuItem})
        Me.AnsichtToolStripMenuItem.Name = "AnsichtToolStripMenuItem"
        Me.AnsichtToolStripMenuItem.Text = "Ansicht"
        '
        'JournalToolStripMenuItem
        '
        Me.JournalToolStripMenuItem.Name = "JournalToolStripMenuItem"
        Me.JournalToolStripMenuItem.Text = "Journal (Forderungsaufstellung)"
        '
        'AutomatischeBuchungenZahlungsplanToolStripMenuItem
        '
        Me.AutomatischeBuchungenZahlungsplanToolStripMenuItem.Name = "AutomatischeBuchungenZahlungsplanToolStripMenuItem"
        Me.AutomatischeBuchungenZahlungsplanToolStripMenuItem.Text = "Automatische Buchungen (Zahlungsplan)"
        '
        'ForderungsUZinskontenZinsverjährungToolStripMenuItem
        '
        Me.ForderungsUZinskontenZinsverjährungToolStripMenuItem.Name = "ForderungsUZinskontenZinsverjährungToolStripMenuItem"
        Me.ForderungsUZinskontenZinsverjährungToolStripMenuItem.Text = "Forderungs- u. Zinskonten"
        '
        'ZinsverjährungHFToolStripMenuItem
        '
        Me.ZinsverjährungHFToolStripMenuItem.Name = "ZinsverjährungHFToolStripMenuItem"
        Me.ZinsverjährungHFToolStripMenuItem.Text = "Zinsverjährung HF"
        '
        'ZinsverjährungKostenToolStripMenuItem
        '
        Me.ZinsverjährungKostenToolStripMenuItem.Name = "ZinsverjährungKostenToolStripMenuItem"
        Me.ZinsverjährungKostenToolStripMenuItem.Text = "Zinsverjährung Kosten"
        '
        'ToolStripMenuItem27
        '
        Me.ToolStripMenuItem27.Name = "ToolStripMenuItem27"
        '
        'KopfdatenAnzeigenToolStripMenuItem1
        '
        Me.KopfdatenAnzeigenToolStripMenuItem1.Name = "KopfdatenAnzeigenToolStripMenuItem1"
        Me.KopfdatenAnzeigenToolStripMenuItem1.Text = "Kopfdaten anzeigen"
        '
        'InfosVorliegendeBuchungenMemoToolStripMenuItem
        '
        Me.InfosVorliegendeBuchungenMemoToolStripMenuItem.Name = "InfosVorliegendeBuchungenMemoToolStripMenuItem"
        Me.InfosVorliegendeBuchungenMemoToolStripMenuItem.Text = "Infos (Vorliegende Buchungen, Memo)"
        '
        'SplitContainerAlles
        '
        Me.SplitContainerAlles.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerAlles.FixedPanel = System.Windows.Forms.FixedPanel.Panel1
        Me.SplitContainerAlles.Location = New System.Drawing.Point(0, 24)
        Me.SplitContainerAlles.Name = "SplitContainerAlles"
        Me.SplitContainerAlles.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerAlles.Panel1
        '
        Me.SplitContainerAlles.Panel1.Controls.Add(Me.PanelKopfDaten)
        '
        'SplitContainerAlles.Panel2
        '
        Me.SplitContainerAlles.Panel2.Controls.Add(Me.SplitContainerMain)
        Me.SplitContainerAlles.Size = New System.Drawing.Size(1200, 714)
        Me.SplitContainerAlles.SplitterDistance = 112
        Me.SplitContainerAlles.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Text = "In Sachen:"
        '
        'txtInSachen
        '
        Me.txtInSachen.Location = New System.Drawing.Point(110, 6)
        Me.txtInSachen.Name = "txtInSachen"
        Me.txtInSachen.ReadOnly = True
        Me.txtInSachen.Size = New System.Drawing.Size(300, 20)
        Me.txtInSachen.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(6, 35)
        Me.Label6.Name = "Label6"
        Me.Label6.Text = "Aktenzeichen:"
        '
        'txtAktenzeichen
        '
        Me.txtAktenzeichen.Location = New System.Drawing.Point(110, 32)
        Me.txtAktenzeichen.Name = "txtAktenzeichen"
        Me.txtAktenzeichen.ReadOnly = True
        Me.txtAktenzeichen.Size = New System.Drawing.Size(300, 20)
        Me.txtAktenzeichen.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(6, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Text = "Gläubiger:"
        '
        'txtGläubiger
        '
        Me.txtGläubiger.Location = New System.Drawing.Point(110, 58)
        Me.txtGläubiger.Name = "txtGläubiger"
        Me.txtGläubiger.ReadOnly = True
        Me.txtGläubiger.Size = New System.Drawing.Size(300, 20)
        Me.txtGläubiger.TabIndex = 2
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 87)
        Me.Label10.Name = "Label10"
        Me.Label10.Text = "Schuldner:"
        '
        'txtSchuldner
        '
        Me.txtSchuldner.Location = New System.Drawing.Point(110, 84)
        Me.txtSchuldner.Name = "txtSchuldner"
        Me.txtSchuldner.ReadOnly = True
        Me.txtSchuldner.Size = New System.Drawing.Size(300, 20)
        Me.txtSchuldner.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(425, 9)
        Me.Label12.Name = "Label12"
        Me.Label12.Text = "Hauptforderung:"
        '
        'txtHauptforderung
        '
        Me.txtHauptforderung.Location = New System.Drawing.Point(545, 6)
        Me.txtHauptforderung.Name = "txtHauptforderung"
        Me.txtHauptforderung.ReadOnly = True
        Me.txtHauptforderung.Size = New System.Drawing.Size(180, 20)
        Me.txtHauptforderung.TabIndex = 4
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(425, 35)
        Me.Label15.Name = "Label15"
        Me.Label15.Text = "Zinssatz HF:"
        '
        'txtZinssatzHF
        '
        Me.txtZinssatzHF.Location = New System.Drawing.Point(545, 32)
        Me.txtZinssatzHF.Name = "txtZinssatzHF"
        Me.txtZinssatzHF.ReadOnly = True
        Me.txtZinssatzHF.Size = New System.Drawing.Size(180, 20)
        Me.txtZinssatzHF.TabIndex = 5
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(425, 61)
        Me.Label17.Name = "Label17"
        Me.Label17.Text = "Zinssatz Kosten:"
        '
        'txtZinssatzFestgKosten
        '
        Me.txtZinssatzFestgKosten.Location = New System.Drawing.Point(545, 58)
        Me.txtZinssatzFestgKosten.Name = "txtZinssatzFestgKosten"
        Me.txtZinssatzFestgKosten.ReadOnly = True
        Me.txtZinssatzFestgKosten.Size = New System.Drawing.Size(180, 20)
        Me.txtZinssatzFestgKosten.TabIndex = 6
        '
        'Label18
        '
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(425, 87)
        Me.Label18.Name = "Label18"
        Me.Label18.Text = "Zinsmethode:"
        '
        'txtZinstage
        '
        Me.txtZinstage.Location = New System.Drawing.Point(545, 84)
        Me.txtZinstage.Name = "txtZinstage"
        Me.txtZinstage.ReadOnly = True
        Me.txtZinstage.Size = New System.Drawing.Size(180, 20)
        Me.txtZinstage.TabIndex = 7
        '
        'lblObjekt
        '
        Me.lblObjekt.AutoSize = True
        Me.lblObjekt.Location = New System.Drawing.Point(745, 9)
        Me.lblObjekt.Name = "lblObjekt"
        Me.lblObjekt.Text = "Objekt:"
        '
        'txtObjekt
        '
        Me.txtObjekt.Location = New System.Drawing.Point(850, 6)
        Me.txtObjekt.Name = "txtObjekt"
        Me.txtObjekt.ReadOnly = True
        Me.txtObjekt.Size = New System.Drawing.Size(200, 20)
        Me.txtObjekt.TabIndex = 8
        '
        'lblMieternummer
        '
        Me.lblMieternummer.AutoSize = True
        Me.lblMieternummer.Location = New System.Drawing.Point(745, 35)
        Me.lblMieternummer.Name = "lblMieternummer"
        Me.lblMieternummer.Text = "Mieternummer:"
        '
        'txtMieternummer
        '
        Me.txtMieternummer.Location = New System.Drawing.Point(850, 32)
        Me.txtMieternummer.Name = "txtMieternummer"
        Me.txtMieternummer.ReadOnly = True
        Me.txtMieternummer.Size = New System.Drawing.Size(200, 20)
        Me.txtMieternummer.TabIndex = 9
        '
        'lblVertragsNummer
        '
        Me.lblVertragsNummer.AutoSize = True
        Me.lblVertragsNummer.Location = New System.Drawing.Point(745, 61)
        Me.lblVertragsNummer.Name = "lblVertragsNummer"
        Me.lblVertragsNummer.Text = "Vertragsnummer:"
        '
        'txtVertragsnummer
        '
        Me.txtVertragsnummer.Location = New System.Drawing.Point(850, 58)
        Me.txtVertragsnummer.Name = "txtVertragsnummer"
        Me.txtVertragsnummer.ReadOnly = True
        Me.txtVertragsnummer.Size = New System.Drawing.Size(200, 20)
        Me.txtVertragsnummer.TabIndex = 10
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(745, 87)
        Me.Label3.Name = "Label3"
        Me.Label3.Text = "Akte-Pfad:"
        '
        'LinkAktePfad
        '
        Me.LinkAktePfad.AutoEllipsis = True
        Me.LinkAktePfad.Location = New System.Drawing.Point(850, 87)
        Me.LinkAktePfad.Name = "LinkAktePfad"
        Me.LinkAktePfad.Size = New System.Drawing.Size(170, 17)
        Me.LinkAktePfad.TabStop = True
        '
        'btnAktePfad
        '
        Me.btnAktePfad.Location = New System.Drawing.Point(1025, 83)
        Me.btnAktePfad.Name = "btnAktePfad"
        Me.btnAktePfad.Size = New System.Drawing.Size(25, 22)
        Me.btnAktePfad.TabIndex = 11
        Me.btnAktePfad.Text = "..."
        '
        'btnTeamviewer
        '
        Me.btnTeamviewer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnTeamviewer.Location = New System.Drawing.Point(1090, 82)
        Me.btnTeamviewer.Name = "btnTeamviewer"
        Me.btnTeamviewer.Size = New System.Drawing.Size(100, 25)
        Me.btnTeamviewer.TabIndex = 12
        Me.btnTeamviewer.Text = "Fernwartung"
        Me.btnTeamviewer.UseVisualStyleBackColor = True
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.Image = My.Resources.Resources.close_click
        Me.picClose.Location = New System.Drawing.Point(1178, 4)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(16, 16)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabStop = False
        '
        'PanelKopfDaten
        '
        Me.PanelKopfDaten.ContextMenuStrip = Me.cmsHeader
        Me.PanelKopfDaten.Controls.Add(Me.Label1)
        Me.PanelKopfDaten.Controls.Add(Me.txtInSachen)
        Me.PanelKopfDaten.Controls.Add(Me.Label6)
        Me.PanelKopfDaten.Controls.Add(Me.txtAktenzeichen)
        Me.PanelKopfDaten.Controls.Add(Me.Label8)
        Me.PanelKopfDaten.Controls.Add(Me.txtGläubiger)
        Me.PanelKopfDaten.Controls.Add(Me.Label10)
        Me.PanelKopfDaten.Controls.Add(Me.txtSchuldner)
        Me.PanelKopfDaten.Controls.Add(Me.Label12)
        Me.PanelKopfDaten.Controls.Add(Me.txtHauptforderung)
        Me.PanelKopfDaten.Controls.Add(Me.Label15)
        Me.PanelKopfDaten.Controls.Add(Me.txtZinssatzHF)
        Me.PanelKopfDaten.Controls.Add(Me.Label17)
        Me.PanelKopfDaten.Controls.Add(Me.txtZinssatzFestgKosten)
        Me.PanelKopfDaten.Controls.Add(Me.Label18)
        Me.PanelKopfDaten.Controls.Add(Me.txtZinstage)
        Me.PanelKopfDaten.Controls.Add(Me.lblObjekt)
        Me.PanelKopfDaten.Controls.Add(Me.txtObjekt)
        Me.PanelKopfDaten.Controls.Add(Me.lblMieternummer)
        Me.PanelKopfDaten.Controls.Add(Me.txtMieternummer)
        Me.PanelKopfDaten.Controls.Add(Me.lblVertragsNummer)
        Me.PanelKopfDaten.Controls.Add(Me.txtVertragsnummer)
        Me.PanelKopfDaten.Controls.Add(Me.Label3)
        Me.PanelKopfDaten.Controls.Add(Me.LinkAktePfad)
        Me.PanelKopfDaten.Controls.Add(Me.btnAktePfad)
        Me.PanelKopfDaten.Controls.Add(Me.btnTeamviewer)
        Me.PanelKopfDaten.Controls.Add(Me.picClose)
        Me.PanelKopfDaten.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelKopfDaten.Location = New System.Drawing.Point(0, 0)
        Me.PanelKopfDaten.Name = "PanelKopfDaten"
        Me.PanelKopfDaten.Size = New System.Drawing.Size(1200, 112)
        Me.PanelKopfDaten.TabIndex = 0
        '
        'SplitContainerMain
        '
        Me.SplitContainerMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerMain.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainerMain.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerMain.Name = "SplitContainerMain"
        Me.SplitContainerMain.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainerMain.Panel1
        '
        Me.SplitContainerMain.Panel1.Controls.Add(Me.PanelNewStandard)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.PanelNewPremium)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.UcViewJournal1)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.UcViewAccountOverview1)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.UcViewInterestExpiration1)
        Me.SplitContainerMain.Panel1.Controls.Add(Me.UcViewRegularPostings1)
        '
        'SplitContainerMain.Panel2
        '
        Me.SplitContainerMain.Panel2.Controls.Add(Me.SplitContainerInfoDocuments)
        Me.SplitContainerMain.Size = New System.Drawing.Size(1200, 598)
        Me.SplitContainerMain.SplitterDistance = 400
        Me.SplitContainerMain.Panel1.ContextMenuStrip = Me.cmsJournal
        Me.SplitContainerMain.TabIndex = 0
        '
        'PanelNewStandard
        '
        Me.PanelNewStandard.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNewStandard.Location = New System.Drawing.Point(0, 0)
        Me.PanelNewStandard.Name = "PanelNewStandard"
        Me.PanelNewStandard.TabIndex = 0
        '
        'PanelNewPremium
        '
        Me.PanelNewPremium.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelNewPremium.Location = New System.Drawing.Point(0, 0)
        Me.PanelNewPremium.Name = "PanelNewPremium"
        Me.PanelNewPremium.TabIndex = 0
        Me.PanelNewPremium.Visible = False
        '
        'UcViewJournal1
        '
        Me.UcViewJournal1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcViewJournal1.Location = New System.Drawing.Point(0, 0)
        Me.UcViewJournal1.Name = "UcViewJournal1"
        Me.UcViewJournal1.TabIndex = 0
        Me.UcViewJournal1.Visible = False
        '
        'UcViewAccountOverview1
        '
        Me.UcViewAccountOverview1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcViewAccountOverview1.Location = New System.Drawing.Point(0, 0)
        Me.UcViewAccountOverview1.Name = "UcViewAccountOverview1"
        Me.UcViewAccountOverview1.TabIndex = 0
        Me.UcViewAccountOverview1.Visible = False
        '
        'UcViewInterestExpiration1
        '
        Me.UcViewInterestExpiration1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcViewInterestExpiration1.Location = New System.Drawing.Point(0, 0)
        Me.UcViewInterestExpiration1.Name = "UcViewInterestExpiration1"
        Me.UcViewInterestExpiration1.TabIndex = 0
        Me.UcViewInterestExpiration1.Visible = False
        '
        'UcViewRegularPostings1
        '
        Me.UcViewRegularPostings1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcViewRegularPostings1.Location = New System.Drawing.Point(0, 0)
        Me.UcViewRegularPostings1.Name = "UcViewRegularPostings1"
        Me.UcViewRegularPostings1.TabIndex = 0
        Me.UcViewRegularPostings1.Visible = False
        '
        'UcViewDocuments1
        '
        Me.UcViewDocuments1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.UcViewDocuments1.Location = New System.Drawing.Point(0, 0)
        Me.UcViewDocuments1.Name = "UcViewDocuments1"
        Me.UcViewDocuments1.TabIndex = 0
        '
        'SplitContainerInfoDocuments
        '
        Me.SplitContainerInfoDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerInfoDocuments.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerInfoDocuments.Name = "SplitContainerInfoDocuments"
        '
        'SplitContainerInfoDocuments.Panel1
        '
        Me.SplitContainerInfoDocuments.Panel1.Controls.Add(Me.SplitContainerInfos)
        '
        'SplitContainerInfoDocuments.Panel2
        '
        Me.SplitContainerInfoDocuments.Panel2.Controls.Add(Me.UcViewDocuments1)
        Me.SplitContainerInfoDocuments.Panel2Collapsed = True
        Me.SplitContainerInfoDocuments.Size = New System.Drawing.Size(1200, 194)
        Me.SplitContainerInfoDocuments.SplitterDistance = 800
        Me.SplitContainerInfoDocuments.TabIndex = 0
        '
        'SplitContainerInfos
        '
        Me.SplitContainerInfos.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainerInfos.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerInfos.Name = "SplitContainerInfos"
        '
        'SplitContainerInfos.Panel1
        '
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.Label2)
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.DataGridViewSuggestedPostings)
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.btnSelectAll)
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.btnSelectNone)
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.btnImportSuggestions)
        Me.SplitContainerInfos.Panel1.Controls.Add(Me.btnDeleteSuggestions)
        '
        'SplitContainerInfos.Panel2
        '
        Me.SplitContainerInfos.Panel2.Controls.Add(Me.PanelMemo)
        Me.SplitContainerInfos.Size = New System.Drawing.Size(1200, 194)
        Me.SplitContainerInfos.SplitterDistance = 600
        Me.SplitContainerInfos.ContextMenuStrip = Me.cmsInfos
        Me.SplitContainerInfos.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(3, 3)
        Me.Label2.Name = "Label2"
        Me.Label2.Text = "Vorliegende Buchungen:"
        '
        'DataGridViewSuggestedPostings
        '
        Me.DataGridViewSuggestedPostings.AllowUserToAddRows = False
        Me.DataGridViewSuggestedPostings.AllowUserToDeleteRows = False
        Me.DataGridViewSuggestedPostings.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridViewSuggestedPostings.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewSuggestedPostings.ContextMenuStrip = Me.cmsInfos
        Me.DataGridViewSuggestedPostings.Location = New System.Drawing.Point(3, 20)
        Me.DataGridViewSuggestedPostings.Name = "DataGridViewSuggestedPostings"
        Me.DataGridViewSuggestedPostings.RowHeadersVisible = False
        Me.DataGridViewSuggestedPostings.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridViewSuggestedPostings.Size = New System.Drawing.Size(594, 140)
        Me.DataGridViewSuggestedPostings.TabIndex = 0
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectAll.Location = New System.Drawing.Point(3, 165)
        Me.btnSelectAll.Name = "btnSelectAll"
        Me.btnSelectAll.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectAll.TabIndex = 1
        Me.btnSelectAll.Text = "Alle"
        Me.btnSelectAll.UseVisualStyleBackColor = True
        '
        'btnSelectNone
        '
        Me.btnSelectNone.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSelectNone.Location = New System.Drawing.Point(82, 165)
        Me.btnSelectNone.Name = "btnSelectNone"
        Me.btnSelectNone.Size = New System.Drawing.Size(75, 23)
        Me.btnSelectNone.TabIndex = 2
        Me.btnSelectNone.Text = "Keine"
        Me.btnSelectNone.UseVisualStyleBackColor = True
        '
        'btnImportSuggestions
        '
        Me.btnImportSuggestions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnImportSuggestions.Location = New System.Drawing.Point(161, 165)
        Me.btnImportSuggestions.Name = "btnImportSuggestions"
        Me.btnImportSuggestions.Size = New System.Drawing.Size(120, 23)
        Me.btnImportSuggestions.TabIndex = 3
        Me.btnImportSuggestions.Text = "Übernehmen"
        Me.btnImportSuggestions.UseVisualStyleBackColor = True
        '
        'btnDeleteSuggestions
        '
        Me.btnDeleteSuggestions.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteSuggestions.Location = New System.Drawing.Point(285, 165)
        Me.btnDeleteSuggestions.Name = "btnDeleteSuggestions"
        Me.btnDeleteSuggestions.Size = New System.Drawing.Size(120, 23)
        Me.btnDeleteSuggestions.TabIndex = 4
        Me.btnDeleteSuggestions.Text = "Löschen"
        Me.btnDeleteSuggestions.UseVisualStyleBackColor = True
        '
        'PanelMemo
        '
        Me.PanelMemo.Controls.Add(Me.Label4)
        Me.PanelMemo.Controls.Add(Me.picCloseMemo)
        Me.PanelMemo.Controls.Add(Me.RichTextBox1)
        Me.PanelMemo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelMemo.Location = New System.Drawing.Point(0, 0)
        Me.PanelMemo.Name = "PanelMemo"
        Me.PanelMemo.Size = New System.Drawing.Size(596, 194)
        Me.PanelMemo.TabIndex = 0
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(3, 3)
        Me.Label4.Name = "Label4"
        Me.Label4.Text = "Memo:"
        '
        'picCloseMemo
        '
        Me.picCloseMemo.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picCloseMemo.Image = My.Resources.Resources.close_click
        Me.picCloseMemo.Location = New System.Drawing.Point(577, 2)
        Me.picCloseMemo.Name = "picCloseMemo"
        Me.picCloseMemo.Size = New System.Drawing.Size(16, 16)
        Me.picCloseMemo.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picCloseMemo.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.RichTextBox1.Location = New System.Drawing.Point(3, 20)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(590, 171)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1200, 760)
        Me.Controls.Add(Me.SplitContainerAlles)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.KeyPreview = True
        Me.Name = "frmMain"
        Me.Text = "Forderungsaufstellung 367 - ..."
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.cmsHeader.ResumeLayout(False)
        Me.cmsInfos.ResumeLayout(False)
        Me.cmsJournal.ResumeLayout(False)
        Me.SplitContainerAlles.Panel1.ResumeLayout(False)
        Me.SplitContainerAlles.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerAlles, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerAlles.ResumeLayout(False)
        Me.SplitContainerMain.Panel1.ResumeLayout(False)
        Me.SplitContainerMain.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerMain, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerMain.ResumeLayout(False)
        Me.SplitContainerInfoDocuments.Panel1.ResumeLayout(False)
        Me.SplitContainerInfoDocuments.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerInfoDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerInfoDocuments.ResumeLayout(False)
        Me.SplitContainerInfos.Panel1.ResumeLayout(False)
        Me.SplitContainerInfos.Panel1.PerformLayout()
        Me.SplitContainerInfos.Panel2.ResumeLayout(False)
        CType(Me.SplitContainerInfos, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerInfos.ResumeLayout(False)
        Me.PanelKopfDaten.ResumeLayout(False)
        Me.PanelKopfDaten.PerformLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DataGridViewSuggestedPostings, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelMemo.ResumeLayout(False)
        Me.PanelMemo.PerformLayout()
        CType(Me.picCloseMemo, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents OpenFileDialog2 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents MenuDateiToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiNeuToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiSpeichernUnterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiSchließenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiBeendenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBearbeitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBearbeitenKopierenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBearbeitenAusschneidenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuBearbeitenEinfügenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBearbeitenLöschenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuBearbeitenSuchenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExtrasToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenGläubigerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenSchuldnerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuDatenZinsmethodeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HauptforderungToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerzinslicheKostenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenZinstageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZinstageActAct365ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Zinstage360ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuDatenGläubigerFENVODORToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenGläubigerBvSToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenGläubigerBenutzerdefiniertToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HFÜberBasiszins5ProzentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HFÜberBasiszins8ProzentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HFVerzinsungBenutzerdefiniertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FKÜberBasiszins5ProzentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
