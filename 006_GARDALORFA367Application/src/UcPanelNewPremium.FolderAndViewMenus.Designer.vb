Partial Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents ListeAktualisierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListeNeuAufbauenToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents ListeLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Folder_MRU9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnFolder As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ToolStripMenuItem10 As ToolStripSeparator
    Friend WithEvents AktuellesVerzeichnisImExplorerAnzeigenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AktuellenImportOrdnerÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AktuellesArchivÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BeimBeendenAufÄnderungenPrüfenUndFragenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtAToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtBToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtCToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtDToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtAToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtBToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtCToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtDToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As ToolStripSeparator
    Friend WithEvents StandardAnsichtToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TechnischeInformationenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents progressFMListe As ProgressBar
    Friend WithEvents PanelFMListe As Panel
    Friend WithEvents btnDisplayRefreshList As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDisplayCalculate As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents VorliegendeForderungenAllerSichtbarenÜbernehmenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZahlungenImportierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtEToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtFToolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents AnsichtEToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnsichtFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents toggleSimulateDate As DevExpress.XtraEditors.ToggleSwitch
    Friend WithEvents BuchungZuAllenSichtbarenHinzufügenToolStripMenuItem As ToolStripMenuItem
End Class
