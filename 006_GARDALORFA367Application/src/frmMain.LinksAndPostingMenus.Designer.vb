Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents AktuelleReleaseNotesImInternetToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VideosTutorialsImInterneToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem23 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnTeamviewer As Button
    Friend WithEvents MenuBuchungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents JournalbuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenNeueToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZahlungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZahlungAufHauptforderungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForderungsänderungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GerichtsvolzieherkostenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZVGebührenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GerichtskostenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EMAGebührToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FestgesetzteKostenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SonstigeunverzinslicheKostenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinsänderungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinstitulierungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinsverjährungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinsenBisHeuteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenNeueStandardbuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungDuplizierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungBearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungInRegelmäßigeBuchungenÜberehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ProzesskostenErfassenAnwaltsUGerichtsgebührenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem16 As ToolStripSeparator
    Friend WithEvents RegelmäßigeBuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenNeueRegelmäßigeBuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenAutomatischeDuplizierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenAutomatischeBearbeitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuBuchungenAutomatischeBuchungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents MenuBuchungenVorliegendeBuchungenÜbernehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents PanelNewStandard As UcPanelNewStandard
    Friend WithEvents PanelNewPremium As UcPanelNewPremium

End Class
