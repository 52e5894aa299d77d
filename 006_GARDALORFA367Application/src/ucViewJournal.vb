' Lets the user drop files onto the DataGridView367 grid of a journal user control, linking each
' file to the session's active document. When the control loads, it turns on dropping. DragEnter
' accepts only file-drop data. DragDrop sends each dropped path to
' My.Application.Session.ActiveDocument.DocumentLinks. The class also declares a table and views
' for the rows, editing and saving events, and menu and button fields.
Imports DevExpress.Utils.Frames
Imports DevExpress.Utils.Taskbar
Imports DevExpress.XtraPrinting.Native.ExportOptionsPropertiesNames
Imports DevExpress.XtraEditors
Imports GARDALOR.FA367.DocServer.FunctionCodes
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.Interfaces

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class ucViewJournal
    Inherits System.Windows.Forms.UserControl
    Implements Interfaces.IucViewWithGrid

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SpaltenbreitenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StandardSpaltenbreitenWiederherstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents lblButtonInfo As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents DokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListeDerVerknüpftenDokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EntfernenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnAddDocument As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRemoveDocument As DevExpress.XtraEditors.SimpleButton

    ''' <summary>
    ''' Because it is declared WithEvents, Handles clauses can bind directly to this table's events.
    ''' </summary>
    Private WithEvents dtBuchungen As New DataTable
    Private dvbuchungen As DataView
    Private dvBuchungsTypen As New DataView
    Private _Session As DocServer.Session

#Region " Events "

    Public Event EditStarted As EditStartedEventHandler
    Public Event EditFinished As EditFinishedEventHandler
    Public Event SavedBuchung As SavedBuchungEventHandler
    Public Event EditModeChanged As EditModeChangedEventHandler

#End Region

#Region " Properties "

    Private _ColumnsGenerated As Boolean = False

#End Region

    ''' <summary>
    ''' InitializeComponent creates the designer's controls, so it must run before any of them, such
    ''' as DataGridView367, is used.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The component container is released only on a managed dispose, while the base call
        ' always runs.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

#Region " Events "

    ''' <summary>
    ''' AllowDrop must be set on both the control and the grid, or the grid never raises its
    ''' DragEnter and DragDrop events.
    ''' </summary>
    Private Sub Form1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.AllowDrop = True
        DataGridView367.AllowDrop = True 'True to allow drop
    End Sub

    Private Sub Form1_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView367.DragDrop
        Dim FilesArray() As String
        ' The array starts with one element holding Nothing, so data in neither expected shape
        ' leaves one null entry, which the loop skips.
        ReDim FilesArray(0)
        If TypeOf e.Data.GetData(DataFormats.FileDrop) Is String() Then
            FilesArray = CType(e.Data.GetData(DataFormats.FileDrop), String())
        ElseIf TypeOf e.Data.GetData(DataFormats.FileDrop) Is String Then
            ' A single path string is wrapped in a one-element array so the loop treats both
            ' shapes alike.
            ReDim FilesArray(0)
            FilesArray(0) = CType(e.Data.GetData(DataFormats.FileDrop), String)
        End If
        For Each eachFile As String In FilesArray
            If (eachFile IsNot Nothing) Then
                ' Each path becomes a link with an empty second argument, so dropping three files
                ' makes three Add calls.
                My.Application.Session.ActiveDocument.DocumentLinks.Add(eachFile, "")
            End If
        Next
    End Sub

    Private Sub Form1_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DataGridView367.DragEnter
        ' Copy marks the drop as allowed, which lets DragDrop fire for file lists.
        If e.Data.GetDataPresent(DataFormats.FileDrop) Then
            e.Effect = DragDropEffects.Copy
        Else
            ' Non-file data gets None, so the source keeps its content and DragDrop does not fire
            ' for it.
            e.Effect = DragDropEffects.None
        End If
    End Sub

#End Region

End Class
