<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmZahlungsImportPre
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmZahlungsImportPre))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.lstDefinitions = New System.Windows.Forms.ListBox()
        Me.btnDefinitionNeu = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDefinitionBearbeiten = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDefinitionLoeschen = New DevExpress.XtraEditors.SimpleButton()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lstFoundExports = New System.Windows.Forms.ListBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.btnDeleteProcessingItem = New DevExpress.XtraEditors.SimpleButton()
        Me.btnEditProcessingItem = New DevExpress.XtraEditors.SimpleButton()
        Me.lstProcessing = New System.Windows.Forms.ListBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.btnExportReload = New DevExpress.XtraEditors.SimpleButton()
        Me.btnPrepareImport = New DevExpress.XtraEditors.SimpleButton()
        Me.btnDeleteDoneSelected = New DevExpress.XtraEditors.SimpleButton()
        Me.lstDone = New System.Windows.Forms.ListBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.btnDeleteAllDone = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDirDefinitions = New System.Windows.Forms.LinkLabel()
        Me.lblDirProgress = New System.Windows.Forms.LinkLabel()
        Me.lblDirDone = New System.Windows.Forms.LinkLabel()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnClose = New DevExpress.XtraEditors.SimpleButton()
        Me.lblDefaultDirectory = New System.Windows.Forms.LinkLabel()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblExportFolder = New System.Windows.Forms.LinkLabel()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.lblFileSpec = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.chkMoveImportFile = New System.Windows.Forms.CheckBox()
        Me.btnOpenProcessingFile = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReloadProcessing = New DevExpress.XtraEditors.SimpleButton()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(7, 73)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(216, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Aktuelles Verzeichnis für Import-Definitionen:"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(7, 130)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(119, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Gefundene Definitionen"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(7, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(138, 13)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Aktuelles Stammverzeichnis"
        '
        'lstDefinitions
        '
        Me.lstDefinitions.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDefinitions.FormattingEnabled = True
        Me.lstDefinitions.ItemHeight = 15
        Me.lstDefinitions.Location = New System.Drawing.Point(132, 130)
        Me.lstDefinitions.Name = "lstDefinitions"
        Me.lstDefinitions.Size = New System.Drawing.Size(415, 49)
        Me.lstDefinitions.TabIndex = 5
        '
        'btnDefinitionNeu
        '
        Me.btnDefinitionNeu.ImageOptions.Image = CType(resources.GetObject("btnDefinitionNeu.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDefinitionNeu.ImageOptions.ImageToTextIndent = -10
        Me.btnDefinitionNeu.Location = New System.Drawing.Point(132, 180)
        Me.btnDefinitionNeu.Name = "btnDefinitionNeu"
        Me.btnDefinitionNeu.Size = New System.Drawing.Size(116, 33)
        Me.btnDefinitionNeu.TabIndex = 6
        Me.btnDefinitionNeu.Text = "Neu"
        Me.btnDefinitionNeu.ToolTip = "Neue Import-Definition anlegen"
        '
        'btnDefinitionBearbeiten
        '
        Me.btnDefinitionBearbeiten.ImageOptions.Image = CType(resources.GetObject("btnDefinitionBearbeiten.ImageOptions.Image"), System.Drawing.Image)
        Me.btnDefinitionBearbeiten.Location = New System.Drawing.Point(281, 180)
        Me.btnDefinitionBearbeiten.Name = "btnDefinitionBearbeiten"
        Me.btnDefinitionBearbeiten.Size = New System.Drawing.Size(116, 33)
        Me.btnDefinitionBearbeiten.TabIndex = 7
        Me.btnDefinitionBearbeiten.Text = "Bearbeiten"
        Me.btnDefinitionBearbeiten.ToolTip = "Ausgewählte Import-Definition bearbeiten"
        '
        'btnDefinitionLoeschen
        '
        Me.btnDefinitionLoeschen.ImageOptions.Image = My.Resources.Resources.delete_16x161
        Me.btnDefinitionLoeschen.Location = New System.Drawing.Point(430, 180)
        Me.btnDefinitionLoeschen.Name = "btnDefinitionLoeschen"
        Me.btnDefinitionLoeschen.Size = New System.Drawing.Size(116, 33)
        Me.btnDefinitionLoeschen.TabIndex = 8
        Me.btnDefinitionLoeschen.Text = "Löschen"
        Me.btnDefinitionLoeschen.ToolTip = "Ausgewählte Import-Definition löschen"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(7, 44)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(138, 16)
        Me.Label5.TabIndex = 11
        Me.Label5.Text = "Import-Definitionen"
        '
        'lstFoundExports
        '
        Me.lstFoundExports.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstFoundExports.FormattingEnabled = True
        Me.lstFoundExports.ItemHeight = 15
        Me.lstFoundExports.Location = New System.Drawing.Point(132, 328)
        Me.lstFoundExports.Name = "lstFoundExports"
        Me.lstFoundExports.Size = New System.Drawing.Size(415, 169)
        Me.lstFoundExports.TabIndex = 23
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 328)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(99, 13)
        Me.Label7.TabIndex = 22
        Me.Label7.Text = "Gefundene Exporte"
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Location = New System.Drawing.Point(618, 273)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(491, 3)
        Me.GroupBox4.TabIndex = 36
        Me.GroupBox4.TabStop = False
        '
        'btnDeleteProcessingItem
        '
        Me.btnDeleteProcessingItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteProcessingItem.Enabled = False
        Me.btnDeleteProcessingItem.ImageOptions.Image = My.Resources.Resources.delete_16x161
        Me.btnDeleteProcessingItem.Location = New System.Drawing.Point(995, 225)
        Me.btnDeleteProcessingItem.Name = "btnDeleteProcessingItem"
        Me.btnDeleteProcessingItem.Size = New System.Drawing.Size(116, 33)
        Me.btnDeleteProcessingItem.TabIndex = 35
        Me.btnDeleteProcessingItem.Text = "Löschen"
        Me.btnDeleteProcessingItem.ToolTip = "Ausgewählte Import-Definition löschen"
        '
        'btnEditProcessingItem
        '
        Me.btnEditProcessingItem.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnEditProcessingItem.Enabled = False
        Me.btnEditProcessingItem.ImageOptions.Image = CType(resources.GetObject("btnEditProcessingItem.ImageOptions.Image"), System.Drawing.Image)
        Me.btnEditProcessingItem.Location = New System.Drawing.Point(854, 225)
        Me.btnEditProcessingItem.Name = "btnEditProcessingItem"
        Me.btnEditProcessingItem.Size = New System.Drawing.Size(116, 33)
        Me.btnEditProcessingItem.TabIndex = 34
        Me.btnEditProcessingItem.Text = "Bearbeiten"
        Me.btnEditProcessingItem.ToolTip = "ausgewöhlte Import-Definition bearbeiten"
        '
        'lstProcessing
        '
        Me.lstProcessing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstProcessing.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstProcessing.FormattingEnabled = True
        Me.lstProcessing.ItemHeight = 15
        Me.lstProcessing.Location = New System.Drawing.Point(716, 130)
        Me.lstProcessing.Name = "lstProcessing"
        Me.lstProcessing.Size = New System.Drawing.Size(395, 94)
        Me.lstProcessing.TabIndex = 32
        '
        'Label10
        '
        Me.Label10.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(620, 130)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 31
        Me.Label10.Text = "Laufende Importe"
        '
        'Label11
        '
        Me.Label11.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(620, 46)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(128, 16)
        Me.Label11.TabIndex = 30
        Me.Label11.Text = "Laufende Importe"
        '
        'Label13
        '
        Me.Label13.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(620, 75)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(195, 13)
        Me.Label13.TabIndex = 28
        Me.Label13.Text = "Aktuelles Arbeits-Verzeichnis für Importe"
        '
        'btnExportReload
        '
        Me.btnExportReload.ImageOptions.Image = CType(resources.GetObject("btnExportReload.ImageOptions.Image"), System.Drawing.Image)
        Me.btnExportReload.ImageOptions.ImageToTextIndent = -10
        Me.btnExportReload.Location = New System.Drawing.Point(132, 300)
        Me.btnExportReload.Name = "btnExportReload"
        Me.btnExportReload.Size = New System.Drawing.Size(415, 27)
        Me.btnExportReload.TabIndex = 37
        Me.btnExportReload.Text = "Neu Einlesen"
        Me.btnExportReload.ToolTip = "Anhand der Import-Definitionen, Einlesen der Exporte-Verzeichnisse nach Namens-Sc" &
    "hema"
        '
        'btnPrepareImport
        '
        Me.btnPrepareImport.ImageOptions.Image = CType(resources.GetObject("btnPrepareImport.ImageOptions.Image"), System.Drawing.Image)
        Me.btnPrepareImport.ImageOptions.ImageToTextIndent = -10
        Me.btnPrepareImport.Location = New System.Drawing.Point(132, 498)
        Me.btnPrepareImport.Name = "btnPrepareImport"
        Me.btnPrepareImport.Size = New System.Drawing.Size(231, 33)
        Me.btnPrepareImport.TabIndex = 38
        Me.btnPrepareImport.Text = "Datei verwenden und Import vorbereiten"
        Me.btnPrepareImport.ToolTip = "Einlesen eines Konto-Exports"
        '
        'btnDeleteDoneSelected
        '
        Me.btnDeleteDoneSelected.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteDoneSelected.ImageOptions.Image = My.Resources.Resources.delete_16x161
        Me.btnDeleteDoneSelected.Location = New System.Drawing.Point(995, 491)
        Me.btnDeleteDoneSelected.Name = "btnDeleteDoneSelected"
        Me.btnDeleteDoneSelected.Size = New System.Drawing.Size(116, 33)
        Me.btnDeleteDoneSelected.TabIndex = 46
        Me.btnDeleteDoneSelected.Text = "Löschen"
        Me.btnDeleteDoneSelected.ToolTip = "Ausgewählte Import-Definition löschen"
        '
        'lstDone
        '
        Me.lstDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lstDone.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lstDone.FormattingEnabled = True
        Me.lstDone.ItemHeight = 15
        Me.lstDone.Location = New System.Drawing.Point(716, 380)
        Me.lstDone.Name = "lstDone"
        Me.lstDone.Size = New System.Drawing.Size(395, 109)
        Me.lstDone.TabIndex = 43
        '
        'Label14
        '
        Me.Label14.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(622, 380)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(86, 13)
        Me.Label14.TabIndex = 42
        Me.Label14.Text = "Erledigte Importe"
        '
        'Label15
        '
        Me.Label15.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label15.AutoSize = True
        Me.Label15.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label15.Location = New System.Drawing.Point(620, 289)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(127, 16)
        Me.Label15.TabIndex = 41
        Me.Label15.Text = "Erledigte Importe"
        '
        'Label17
        '
        Me.Label17.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(620, 318)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(208, 13)
        Me.Label17.TabIndex = 39
        Me.Label17.Text = "Aktuelles ""Erledigt""-Verzeichnis für Importe"
        '
        'btnDeleteAllDone
        '
        Me.btnDeleteAllDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDeleteAllDone.ImageOptions.Image = My.Resources.Resources.delete_16x161
        Me.btnDeleteAllDone.Location = New System.Drawing.Point(872, 491)
        Me.btnDeleteAllDone.Name = "btnDeleteAllDone"
        Me.btnDeleteAllDone.Size = New System.Drawing.Size(116, 33)
        Me.btnDeleteAllDone.TabIndex = 48
        Me.btnDeleteAllDone.Text = "Alle Löschen"
        Me.btnDeleteAllDone.ToolTip = "Ausgewählte Import-Definition löschen"
        '
        'lblDirDefinitions
        '
        Me.lblDirDefinitions.AutoSize = True
        Me.lblDirDefinitions.Location = New System.Drawing.Point(10, 91)
        Me.lblDirDefinitions.Name = "lblDirDefinitions"
        Me.lblDirDefinitions.Size = New System.Drawing.Size(59, 13)
        Me.lblDirDefinitions.TabIndex = 49
        Me.lblDirDefinitions.TabStop = True
        Me.lblDirDefinitions.Text = "LinkLabel1"
        Me.lblDirDefinitions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDirProgress
        '
        Me.lblDirProgress.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDirProgress.AutoSize = True
        Me.lblDirProgress.Location = New System.Drawing.Point(620, 91)
        Me.lblDirProgress.Name = "lblDirProgress"
        Me.lblDirProgress.Size = New System.Drawing.Size(59, 13)
        Me.lblDirProgress.TabIndex = 51
        Me.lblDirProgress.TabStop = True
        Me.lblDirProgress.Text = "LinkLabel1"
        Me.lblDirProgress.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'lblDirDone
        '
        Me.lblDirDone.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDirDone.AutoSize = True
        Me.lblDirDone.Location = New System.Drawing.Point(622, 341)
        Me.lblDirDone.Name = "lblDirDone"
        Me.lblDirDone.Size = New System.Drawing.Size(59, 13)
        Me.lblDirDone.TabIndex = 52
        Me.lblDirDone.TabStop = True
        Me.lblDirDone.Text = "LinkLabel1"
        Me.lblDirDone.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Location = New System.Drawing.Point(10, 550)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(1101, 3)
        Me.GroupBox1.TabIndex = 53
        Me.GroupBox1.TabStop = False
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.Location = New System.Drawing.Point(995, 561)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(116, 27)
        Me.btnClose.TabIndex = 54
        Me.btnClose.Text = "Schließen"
        '
        'lblDefaultDirectory
        '
        Me.lblDefaultDirectory.AutoSize = True
        Me.lblDefaultDirectory.Location = New System.Drawing.Point(178, 9)
        Me.lblDefaultDirectory.Name = "lblDefaultDirectory"
        Me.lblDefaultDirectory.Size = New System.Drawing.Size(59, 13)
        Me.lblDefaultDirectory.TabIndex = 55
        Me.lblDefaultDirectory.TabStop = True
        Me.lblDefaultDirectory.Text = "LinkLabel1"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(10, 37)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(1101, 3)
        Me.GroupBox2.TabIndex = 56
        Me.GroupBox2.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(7, 239)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(88, 13)
        Me.Label4.TabIndex = 57
        Me.Label4.Text = "Quell-Verzeichnis"
        '
        'lblExportFolder
        '
        Me.lblExportFolder.AutoSize = True
        Me.lblExportFolder.Location = New System.Drawing.Point(132, 235)
        Me.lblExportFolder.Name = "lblExportFolder"
        Me.lblExportFolder.Size = New System.Drawing.Size(59, 13)
        Me.lblExportFolder.TabIndex = 58
        Me.lblExportFolder.TabStop = True
        Me.lblExportFolder.Text = "LinkLabel1"
        Me.lblExportFolder.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(7, 263)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(104, 13)
        Me.Label6.TabIndex = 59
        Me.Label6.Text = "Dateinamens-Muster"
        '
        'lblFileSpec
        '
        Me.lblFileSpec.AutoSize = True
        Me.lblFileSpec.Location = New System.Drawing.Point(132, 263)
        Me.lblFileSpec.Name = "lblFileSpec"
        Me.lblFileSpec.Size = New System.Drawing.Size(11, 13)
        Me.lblFileSpec.TabIndex = 60
        Me.lblFileSpec.Text = "*"
        '
        'chkMoveImportFile
        '
        Me.chkMoveImportFile.AutoSize = True
        Me.chkMoveImportFile.Location = New System.Drawing.Point(379, 503)
        Me.chkMoveImportFile.Name = "chkMoveImportFile"
        Me.chkMoveImportFile.Size = New System.Drawing.Size(244, 17)
        Me.chkMoveImportFile.TabIndex = 61
        Me.chkMoveImportFile.Text = "Import-Datei aus Quellverzeichnis verschieben"
        Me.chkMoveImportFile.UseVisualStyleBackColor = True
        '
        'btnOpenProcessingFile
        '
        Me.btnOpenProcessingFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpenProcessingFile.Enabled = False
        Me.btnOpenProcessingFile.ImageOptions.Image = CType(resources.GetObject("btnOpenProcessingFile.ImageOptions.Image"), System.Drawing.Image)
        Me.btnOpenProcessingFile.Location = New System.Drawing.Point(716, 225)
        Me.btnOpenProcessingFile.Name = "btnOpenProcessingFile"
        Me.btnOpenProcessingFile.Size = New System.Drawing.Size(116, 33)
        Me.btnOpenProcessingFile.TabIndex = 34
        Me.btnOpenProcessingFile.Text = "Öffnen"
        '
        'btnReloadProcessing
        '
        Me.btnReloadProcessing.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReloadProcessing.Enabled = False
        Me.btnReloadProcessing.ImageOptions.Image = CType(resources.GetObject("SimpleButton1.ImageOptions.Image"), System.Drawing.Image)
        Me.btnReloadProcessing.Location = New System.Drawing.Point(594, 165)
        Me.btnReloadProcessing.Name = "btnReloadProcessing"
        Me.btnReloadProcessing.Size = New System.Drawing.Size(116, 33)
        Me.btnReloadProcessing.TabIndex = 62
        Me.btnReloadProcessing.Text = "Reload"
        '
        'frmZahlungsImportPre
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1122, 600)
        Me.Controls.Add(Me.btnReloadProcessing)
        Me.Controls.Add(Me.chkMoveImportFile)
        Me.Controls.Add(Me.lblFileSpec)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.lblExportFolder)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.lblDefaultDirectory)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblDirDone)
        Me.Controls.Add(Me.lblDirProgress)
        Me.Controls.Add(Me.lblDirDefinitions)
        Me.Controls.Add(Me.btnDeleteAllDone)
        Me.Controls.Add(Me.btnDeleteDoneSelected)
        Me.Controls.Add(Me.lstDone)
        Me.Controls.Add(Me.Label14)
        Me.Controls.Add(Me.Label15)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.btnPrepareImport)
        Me.Controls.Add(Me.btnExportReload)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.btnDeleteProcessingItem)
        Me.Controls.Add(Me.btnOpenProcessingFile)
        Me.Controls.Add(Me.btnEditProcessingItem)
        Me.Controls.Add(Me.lstProcessing)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.lstFoundExports)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.btnDefinitionLoeschen)
        Me.Controls.Add(Me.btnDefinitionBearbeiten)
        Me.Controls.Add(Me.btnDefinitionNeu)
        Me.Controls.Add(Me.lstDefinitions)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.MaximizeBox = False
        Me.Name = "frmZahlungsImportPre"
        Me.Text = "Import der Kontobewegungen - Zahlungsimport"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents lstDefinitions As ListBox
    Friend WithEvents btnDefinitionNeu As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDefinitionBearbeiten As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDefinitionLoeschen As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents Label5 As Label
    Friend WithEvents lstFoundExports As ListBox
    Friend WithEvents Label7 As Label
    Friend WithEvents GroupBox4 As GroupBox
    Friend WithEvents btnDeleteProcessingItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnEditProcessingItem As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstProcessing As ListBox
    Friend WithEvents Label10 As Label
    Friend WithEvents Label11 As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents btnExportReload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnPrepareImport As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnDeleteDoneSelected As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lstDone As ListBox
    Friend WithEvents Label14 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents btnDeleteAllDone As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblDirDefinitions As LinkLabel
    Friend WithEvents lblDirProgress As LinkLabel
    Friend WithEvents lblDirDone As LinkLabel
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents btnClose As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblDefaultDirectory As LinkLabel
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblExportFolder As LinkLabel
    Friend WithEvents Label6 As Label
    Friend WithEvents lblFileSpec As Label
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents chkMoveImportFile As CheckBox
    Friend WithEvents btnOpenProcessingFile As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReloadProcessing As DevExpress.XtraEditors.SimpleButton
End Class
