Partial Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents btnAcceptSuggestedDebits As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmsPanels As ContextMenuStrip
    Friend WithEvents SummenpanelAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZahlungseingangVerbuchenAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VideosAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents AnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SeparatorControl1 As DevExpress.XtraEditors.SeparatorControl
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents DruckenPDFHochToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SpaltenbreitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaltenbreitenSpeichernToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DateiImExplorerAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsMahnschreiben As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MahnschreibenErstellenToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VorlagenVerzeichnisÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents VorlageÖffnenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Schreiben1ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents VerknüpfteDokumenteToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DokumentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AlleMarkiertenInsArchivVerschiebenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ArchiveAnzeigenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MahnschreibenAnAlleMarkiertenErstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnOpenArchiveFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents dtpSimulationDate As DateTimePicker
    Friend WithEvents btnSimulateDate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSimulationOnOff As Label
    Friend WithEvents dtpWVL As DateTimePicker
    Friend WithEvents btnWvlRemove As Button
    Friend WithEvents Label3 As Label
    Friend WithEvents btnWvlSetzen As Button
    Friend WithEvents btnMinus7 As Button
    Friend WithEvents btnAdd7 As Button
    Friend WithEvents btnZahlungenImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents cmsFolders As ContextMenuStrip
    Friend WithEvents ZuletztVerwendeteVerzeichnisseToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnderesStammverzeichnisAuswählenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem9 As ToolStripSeparator
End Class
