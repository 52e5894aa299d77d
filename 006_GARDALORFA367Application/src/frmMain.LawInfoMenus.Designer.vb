Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents BGBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GBGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem31 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ZinsenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGBGesetzlZinssatzToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem33 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem34 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents InfosZuZinsenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ZinsmethodenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem32 As ToolStripSeparator
    Friend WithEvents InformationenZurSoftwareToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Httpforderungsaufstellung367deToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuDruckPdfToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuAnsichtPositiveVerrechnungenAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem35 As ToolStripSeparator
    Friend WithEvents BestellseiteImInternetHttpsforderungsaufstellung367debestellungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Httpsforderungsaufstellung367debestellungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BestellseiteImInternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TemporäreBuchungWiederEinfügenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OnlineFAQToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LizenzToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AufUpdatesPrüfenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem17 As ToolStripSeparator
    Friend WithEvents statusLabelUpdateSupportService As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusUpdateSupportDays As ToolStripStatusLabel
    Friend WithEvents ToolStripProgressBar1 As ToolStripProgressBar
    Friend WithEvents ToolStripStatusLabelDownloadStatus As ToolStripStatusLabel
    Friend WithEvents ToolStripStatusLabelProgramVersion As ToolStripStatusLabel
    Friend WithEvents PanelMemo As Panel
    Friend WithEvents VorlagenMahnschreibenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuAnsichtDokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UcViewDocuments1 As ucViewDocuments
    Friend WithEvents SplitContainerInfoDocuments As SplitContainer
    Friend WithEvents btnAktePfad As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LinkAktePfad As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents picCloseMemo As PictureBox
    Friend WithEvents ToolStripMenuItem21 As ToolStripSeparator
    Friend WithEvents AktenVerzeichnisToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AktePfadToolStripMenuItem As ToolStripMenuItem
End Class
