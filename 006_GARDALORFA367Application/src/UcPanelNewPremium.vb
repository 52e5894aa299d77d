' Declares, in one part of a designer-generated partial user control, the WithEvents controls and
' menu items whose events can be bound through Handles clauses, plus a few private fields holding
' per-instance state; this part defines no behaviour of its own.
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.FManager
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.GARDALOR
Imports GARDALOR.FA367.Mahnung
Imports GARDALOR.Recht.Api
Imports DevExpress.XtraEditors
Imports DevExpress.Utils

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Friend lets other code in the same assembly reach these controls, and WithEvents means any
    ''' Handles clause in the class attaches to whatever instance the field currently holds, so
    ''' assigning a new control to one of these fields moves its handlers with it.
    ''' </summary>
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitContainer3 As System.Windows.Forms.SplitContainer
    Friend WithEvents LinkLabel1 As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel2 As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblOpen As System.Windows.Forms.Label
    Friend WithEvents btnSearch As System.Windows.Forms.Button
    Friend WithEvents txtSearch As System.Windows.Forms.TextBox
    Friend WithEvents radNurOffene As System.Windows.Forms.RadioButton
    Friend WithEvents radAlle As System.Windows.Forms.RadioButton
    Friend WithEvents btnReload As System.Windows.Forms.Button
    Friend WithEvents radVorliegendeForderungen As System.Windows.Forms.RadioButton
    Friend WithEvents radVorliegendeZahlungen As System.Windows.Forms.RadioButton
    Friend WithEvents cboFilter As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As Label
    Friend WithEvents btnSelectNone As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents SplitContainer2 As SplitContainer
    Friend WithEvents cmsFM As ContextMenuStrip
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' ToolStripSeparator fields like this one carry no command; they only divide groups of menu
    ''' items.
    ''' </summary>
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents LöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ArchivierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents PerEMailSendenAnToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GläubigerSendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SchuldnerSendenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MahnschreibenErstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents DruckenPDFToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DruckenWordToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents MarkierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnSelectSwap As Button
    Friend WithEvents VorliegendeForderungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜbernehmenVorliegendeForderungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenVorliegendeForderungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VorliegendeZahlungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÜbernehmenVorliegendeZahlungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LöschenVorliegendeZahlungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents txtSummeRestschuld As TextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolStripMenuItem12 As ToolStripSeparator
    Friend WithEvents RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem As ToolStripMenuItem

    ''' <summary>
    ''' These are plain Private fields, not WithEvents, so nothing can attach to their events
    ''' through Handles. As reference types they start as Nothing until some code assigns them.
    ''' </summary>
    Private _OpenedDataRow As DataRow
    Private _OpenedDocument As Document

    ''' <summary>
    ''' Because the field is WithEvents, reassigning it detaches Handles-based handlers from the old
    ''' FaApplication and attaches them to the new one. While it is Nothing, no such handler runs.
    ''' </summary>
    Friend WithEvents _Application As FaApplication

    Private _selectedFullPath As String

    ''' <summary>
    ''' This grid column is typed for check boxes but is not WithEvents, so its events can only be
    ''' wired with AddHandler.
    ''' </summary>
    Private colSelected As DataGridViewCheckBoxColumn

    Private _CurrentRow As DataRow
    Private _temporaryLayoutXML As String

End Class
