Partial Class frmMain
    Inherits System.Windows.Forms.Form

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
