Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents FKÜberBasiszins8ProzentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FKVerzinsungBenutzerdefiniertToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHilfeToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleBuchungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleForderungsänderungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleZahlungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleFestgesetztenKostenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleUnverzinslichenKostenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleZinsänderungenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents GesamterZeitraumToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleInDiesemJahrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleImLetztenJahrToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AlleInDiesemMonatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AleImLetztenMonatToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents PrintDialog1 As Windows.Forms.PrintDialog
    Friend WithEvents MenuBearbeitenAlleÄnderungenVerwerfenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem12 As Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuAnsichtInfosToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorliegendeZinsänderungenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiImportierenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDateiVerbindungZuOrgAniceHerstellenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem14 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem15 As Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripMenuItem9 As Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem As Windows.Forms.ToolStripMenuItem

    Friend WithEvents MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem As Windows.Forms.ToolStripMenuItem

    Friend WithEvents MenuDatenFENVODORDatenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuDatenImFormularBearbeitenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem18 As Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuDateiExportierenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtJournalToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtForderungsKontenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtZinsverjährungToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtAutomatischeBuchungenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuAnsichtKopfdatenAnzeigenToolStripMenuItem As Windows.Forms.ToolStripMenuItem
    Friend WithEvents SplitContainerMain As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerAlles As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainerInfos As System.Windows.Forms.SplitContainer
End Class
