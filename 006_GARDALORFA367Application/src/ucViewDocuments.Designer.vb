<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucViewDocuments
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.CMenuStripJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.BuchungToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuStripJournalEditPosting = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuBuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CMenuBuchungDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator()
        Me.DokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ÖffnenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EntfernenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator()
        Me.SpaltenbreitenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator()
        Me.InfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.lblJournal = New System.Windows.Forms.Label()
        Me.SplitContainerControl1 = New DevExpress.XtraEditors.SplitContainerControl()
        Me.TabControlDokumente = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPageDocumentLinks = New DevExpress.XtraTab.XtraTabPage()
        Me.GridControlDocuments = New DevExpress.XtraGrid.GridControl()
        Me.DocumentLinkBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GridViewDocuments = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.colID = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreated = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSelected = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTyp = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDruckenMitPDF = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWiedervorlage = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWVL_shown = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBeschreibung = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMemo = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPdfText = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPath = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateiname = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileDateTime = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSize = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSizeText = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileHash = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtAm = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtVon = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.TabPageAktePfad = New DevExpress.XtraTab.XtraTabPage()
        Me.TabControlBearbeitenVorschau = New DevExpress.XtraTab.XtraTabControl()
        Me.TabPageBearbeiten = New DevExpress.XtraTab.XtraTabPage()
        Me.txtKommentar = New System.Windows.Forms.TextBox()
        Me.LabelControl2 = New DevExpress.XtraEditors.LabelControl()
        Me.txtPdfText = New System.Windows.Forms.TextBox()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.cboTyp = New System.Windows.Forms.ComboBox()
        Me.lblTyp = New DevExpress.XtraEditors.LabelControl()
        Me.btnPath = New System.Windows.Forms.Button()
        Me.txtPath = New System.Windows.Forms.TextBox()
        Me.lblPath = New DevExpress.XtraEditors.LabelControl()
        Me.chkPdfDrucken = New System.Windows.Forms.CheckBox()
        Me.chkSelected = New System.Windows.Forms.CheckBox()
        Me.lblWVL = New DevExpress.XtraEditors.LabelControl()
        Me.dtpWVL = New System.Windows.Forms.DateTimePicker()
        Me.txtBezeichnung = New System.Windows.Forms.TextBox()
        Me.lblBeschreibung = New DevExpress.XtraEditors.LabelControl()
        Me.TabPageVorschau = New DevExpress.XtraTab.XtraTabPage()
        Me.PdfViewer1 = New DevExpress.XtraPdfViewer.PdfViewer()
        Me.GridControlAktePfad = New DevExpress.XtraGrid.GridControl()
        Me.GridViewAktePfad = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colID1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colCreated1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colSelected1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colTyp1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDruckenMitPDF1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWiedervorlage1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colWVL_shown1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colBeschreibung1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colMemo1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPdfText1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colPath1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colDateiname1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileDateTime1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSize1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileSizeText1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colFileHash1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtAm1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.colHinzugefügtVon1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.CMenuStripJournal.SuspendLayout()
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainerControl1.SuspendLayout()
        CType(Me.TabControlDokumente, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlDokumente.SuspendLayout()
        Me.TabPageDocumentLinks.SuspendLayout()
        CType(Me.GridControlDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPageAktePfad.SuspendLayout()
        CType(Me.TabControlBearbeitenVorschau, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControlBearbeitenVorschau.SuspendLayout()
        Me.TabPageBearbeiten.SuspendLayout()
        Me.TabPageVorschau.SuspendLayout()
        CType(Me.GridControlAktePfad, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridViewAktePfad, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CMenuStripJournal
        '
        Me.CMenuStripJournal.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMenuStripJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.BuchungToolStripMenuItem, Me.CMenuNeueBuchungAnlegenToolStripMenuItem, Me.CMenuStripJournalEditPosting, Me.CMenuBuchungLöschenToolStripMenuItem, Me.CMenuBuchungDuplizierenToolStripMenuItem, Me.ToolStripMenuItem1, Me.DokumenteToolStripMenuItem, Me.ListeDerVerknüpftenDokumenteToolStripMenuItem, Me.ToolStripMenuItem3, Me.SpaltenbreitenToolStripMenuItem, Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem, Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem, Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem, Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem, Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem, Me.ToolStripMenuItem2, Me.InfoToolStripMenuItem})
        Me.CMenuStripJournal.Name = "CMenuStripJournal"
        Me.CMenuStripJournal.Size = New System.Drawing.Size(390, 442)
        '
        'BuchungToolStripMenuItem
        '
        Me.BuchungToolStripMenuItem.Enabled = False
        Me.BuchungToolStripMenuItem.Name = "BuchungToolStripMenuItem"
        Me.BuchungToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.BuchungToolStripMenuItem.Text = "Buchung:"
        '
        'CMenuNeueBuchungAnlegenToolStripMenuItem
        '
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Image = My.Resources.Resources.plus_16
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Name = "CMenuNeueBuchungAnlegenToolStripMenuItem"
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuNeueBuchungAnlegenToolStripMenuItem.Text = "Neue Buchung anlegen"
        '
        'CMenuStripJournalEditPosting
        '
        Me.CMenuStripJournalEditPosting.Image = My.Resources.Resources.edit_16x16
        Me.CMenuStripJournalEditPosting.Name = "CMenuStripJournalEditPosting"
        Me.CMenuStripJournalEditPosting.Size = New System.Drawing.Size(389, 30)
        Me.CMenuStripJournalEditPosting.Text = "Buchung bearbeiten"
        '
        'CMenuBuchungLöschenToolStripMenuItem
        '
        Me.CMenuBuchungLöschenToolStripMenuItem.Image = My.Resources.Resources.Clear_16x16
        Me.CMenuBuchungLöschenToolStripMenuItem.Name = "CMenuBuchungLöschenToolStripMenuItem"
        Me.CMenuBuchungLöschenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuBuchungLöschenToolStripMenuItem.Text = "Buchung löschen"
        '
        'CMenuBuchungDuplizierenToolStripMenuItem
        '
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Image = My.Resources.Resources.Copy_16x16
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Name = "CMenuBuchungDuplizierenToolStripMenuItem"
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.CMenuBuchungDuplizierenToolStripMenuItem.Text = "Buchung duplizieren"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(386, 6)
        '
        'DokumenteToolStripMenuItem
        '
        Me.DokumenteToolStripMenuItem.Enabled = False
        Me.DokumenteToolStripMenuItem.Name = "DokumenteToolStripMenuItem"
        Me.DokumenteToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.DokumenteToolStripMenuItem.Text = "Dokumente:"
        '
        'ListeDerVerknüpftenDokumenteToolStripMenuItem
        '
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.EntryToolStripMenuItem})
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Name = "ListeDerVerknüpftenDokumenteToolStripMenuItem"
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.ListeDerVerknüpftenDokumenteToolStripMenuItem.Text = "Liste der verknüpften Dokumente"
        '
        'EntryToolStripMenuItem
        '
        Me.EntryToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ÖffnenToolStripMenuItem, Me.EntfernenToolStripMenuItem})
        Me.EntryToolStripMenuItem.Name = "EntryToolStripMenuItem"
        Me.EntryToolStripMenuItem.Size = New System.Drawing.Size(117, 22)
        Me.EntryToolStripMenuItem.Text = "<Entry>"
        '
        'ÖffnenToolStripMenuItem
        '
        Me.ÖffnenToolStripMenuItem.Image = My.Resources.Resources.Open2_16x16
        Me.ÖffnenToolStripMenuItem.Name = "ÖffnenToolStripMenuItem"
        Me.ÖffnenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.ÖffnenToolStripMenuItem.Text = "Öffnen"
        '
        'EntfernenToolStripMenuItem
        '
        Me.EntfernenToolStripMenuItem.Image = My.Resources.Resources.delete_16
        Me.EntfernenToolStripMenuItem.Name = "EntfernenToolStripMenuItem"
        Me.EntfernenToolStripMenuItem.Size = New System.Drawing.Size(125, 22)
        Me.EntfernenToolStripMenuItem.Text = "Entfernen"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(386, 6)
        '
        'SpaltenbreitenToolStripMenuItem
        '
        Me.SpaltenbreitenToolStripMenuItem.Enabled = False
        Me.SpaltenbreitenToolStripMenuItem.Name = "SpaltenbreitenToolStripMenuItem"
        Me.SpaltenbreitenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreitenToolStripMenuItem.Text = "Spaltenbreiten:"
        '
        'SpaltenbreitenAutomatischAnpassenToolStripMenuItem
        '
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.CheckOnClick = True
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Name = "SpaltenbreitenAutomatischAnpassenToolStripMenuItem"
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreitenAutomatischAnpassenToolStripMenuItem.Text = "Spaltenbreiten automatisch anpassen"
        '
        'SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem
        '
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.CheckOnClick = True
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Name = "SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem"
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem.Text = "Spaltenbreiten automatisch anpassen (inkl. Überschriften )"
        '
        'StandardSpaltenbreitenWiederherstellenToolStripMenuItem
        '
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Image = My.Resources.Resources.Refresh_16x16
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Name = "StandardSpaltenbreitenWiederherstellenToolStripMenuItem"
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.StandardSpaltenbreitenWiederherstellenToolStripMenuItem.Text = "Standard-Spaltenbreiten wiederherstellen"
        '
        'GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem
        '
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Image = My.Resources.Resources.autofittocontent_16x16
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Name = "GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem"
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem.Text = "Gespeicherte Spaltenbreiten wiederherstellen"
        '
        'AktuelleSpaltenbreitenSpeichernToolStripMenuItem
        '
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Image = My.Resources.Resources.floppyDisc
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Name = "AktuelleSpaltenbreitenSpeichernToolStripMenuItem"
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.AktuelleSpaltenbreitenSpeichernToolStripMenuItem.Text = "Aktuelle Spaltenbreiten speichern"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(386, 6)
        Me.ToolStripMenuItem2.Visible = False
        '
        'InfoToolStripMenuItem
        '
        Me.InfoToolStripMenuItem.Name = "InfoToolStripMenuItem"
        Me.InfoToolStripMenuItem.Size = New System.Drawing.Size(389, 30)
        Me.InfoToolStripMenuItem.Text = "Info"
        Me.InfoToolStripMenuItem.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'lblJournal
        '
        Me.lblJournal.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblJournal.AutoSize = True
        Me.lblJournal.Font = New System.Drawing.Font("Calibri", 27.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblJournal.ForeColor = System.Drawing.Color.Gray
        Me.lblJournal.Location = New System.Drawing.Point(580, 164)
        Me.lblJournal.Name = "lblJournal"
        Me.lblJournal.Size = New System.Drawing.Size(162, 45)
        Me.lblJournal.TabIndex = 18
        Me.lblJournal.Text = "JOURNAL"
        '
        'SplitContainerControl1
        '
        Me.SplitContainerControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainerControl1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainerControl1.Name = "SplitContainerControl1"
        '
        'SplitContainerControl1.Panel1
        '
        Me.SplitContainerControl1.Panel1.Controls.Add(Me.TabControlDokumente)
        Me.SplitContainerControl1.Panel1.Text = "Panel1"
        '
        'SplitContainerControl1.Panel2
        '
        Me.SplitContainerControl1.Panel2.Controls.Add(Me.TabControlBearbeitenVorschau)
        Me.SplitContainerControl1.Panel2.Text = "Panel2"
        Me.SplitContainerControl1.Size = New System.Drawing.Size(1161, 370)
        Me.SplitContainerControl1.SplitterPosition = 585
        Me.SplitContainerControl1.TabIndex = 24
        '
        'TabControlDokumente
        '
        Me.TabControlDokumente.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlDokumente.Location = New System.Drawing.Point(0, 0)
        Me.TabControlDokumente.Name = "TabControlDokumente"
        Me.TabControlDokumente.SelectedTabPage = Me.TabPageDocumentLinks
        Me.TabControlDokumente.Size = New System.Drawing.Size(585, 370)
        Me.TabControlDokumente.TabIndex = 1
        Me.TabControlDokumente.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPageDocumentLinks, Me.TabPageAktePfad})
        '
        'TabPageDocumentLinks
        '
        Me.TabPageDocumentLinks.Controls.Add(Me.GridControlDocuments)
        Me.TabPageDocumentLinks.Name = "TabPageDocumentLinks"
        Me.TabPageDocumentLinks.Size = New System.Drawing.Size(579, 342)
        Me.TabPageDocumentLinks.Text = "Verknüpfte Dokumente"
        '
        'GridControlDocuments
        '
        Me.GridControlDocuments.DataSource = Me.DocumentLinkBindingSource
        Me.GridControlDocuments.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlDocuments.Location = New System.Drawing.Point(0, 0)
        Me.GridControlDocuments.MainView = Me.GridViewDocuments
        Me.GridControlDocuments.Name = "GridControlDocuments"
        Me.GridControlDocuments.Size = New System.Drawing.Size(579, 342)
        Me.GridControlDocuments.TabIndex = 0
        Me.GridControlDocuments.ToolTipController = Me.ToolTipController1
        Me.GridControlDocuments.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewDocuments})
        '
        'DocumentLinkBindingSource
        '
        Me.DocumentLinkBindingSource.DataSource = GetType(GARDALOR.EVVONEX.DocServer.DocumentLink)
        '
        'GridViewDocuments
        '
        Me.GridViewDocuments.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID, Me.colCreated, Me.colSelected, Me.colTyp, Me.colDruckenMitPDF, Me.colWiedervorlage, Me.colWVL_shown, Me.colBeschreibung, Me.colMemo, Me.colPdfText, Me.colPath, Me.colDateiname, Me.colFileDateTime, Me.colFileSize, Me.colFileSizeText, Me.colFileHash, Me.colHinzugefügtAm, Me.colHinzugefügtVon})
        Me.GridViewDocuments.GridControl = Me.GridControlDocuments
        Me.GridViewDocuments.Name = "GridViewDocuments"
        Me.GridViewDocuments.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDocuments.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewDocuments.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewDocuments.OptionsSelection.UseIndicatorForSelection = False
        Me.GridViewDocuments.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewDocuments.OptionsView.ShowIndicator = False
        Me.GridViewDocuments.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'colID
        '
        Me.colID.FieldName = "ID"
        Me.colID.Name = "colID"
        Me.colID.OptionsColumn.ReadOnly = True
        Me.colID.Visible = True
        Me.colID.VisibleIndex = 0
        '
        'colCreated
        '
        Me.colCreated.FieldName = "Created"
        Me.colCreated.Name = "colCreated"
        Me.colCreated.OptionsColumn.ReadOnly = True
        Me.colCreated.Visible = True
        Me.colCreated.VisibleIndex = 1
        '
        'colSelected
        '
        Me.colSelected.FieldName = "Selected"
        Me.colSelected.Name = "colSelected"
        Me.colSelected.Visible = True
        Me.colSelected.VisibleIndex = 2
        '
        'colTyp
        '
        Me.colTyp.FieldName = "Typ"
        Me.colTyp.Name = "colTyp"
        Me.colTyp.Visible = True
        Me.colTyp.VisibleIndex = 3
        '
        'colDruckenMitPDF
        '
        Me.colDruckenMitPDF.FieldName = "DruckenMitPDF"
        Me.colDruckenMitPDF.Name = "colDruckenMitPDF"
        Me.colDruckenMitPDF.Visible = True
        Me.colDruckenMitPDF.VisibleIndex = 4
        '
        'colWiedervorlage
        '
        Me.colWiedervorlage.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"
        Me.colWiedervorlage.DisplayFormat.FormatType = DevExpress.Utils.FormatType.Custom
        Me.colWiedervorlage.FieldName = "Wiedervorlage"
        Me.colWiedervorlage.Name = "colWiedervorlage"
        Me.colWiedervorlage.Visible = True
        Me.colWiedervorlage.VisibleIndex = 5
        '
        'colWVL_shown
        '
        Me.colWVL_shown.FieldName = "WVL_shown"
        Me.colWVL_shown.Name = "colWVL_shown"
        Me.colWVL_shown.Visible = True
        Me.colWVL_shown.VisibleIndex = 6
        '
        'colBeschreibung
        '
        Me.colBeschreibung.FieldName = "Beschreibung"
        Me.colBeschreibung.Name = "colBeschreibung"
        Me.colBeschreibung.Visible = True
        Me.colBeschreibung.VisibleIndex = 7
        '
        'colMemo
        '
        Me.colMemo.FieldName = "Memo"
        Me.colMemo.Name = "colMemo"
        Me.colMemo.Visible = True
        Me.colMemo.VisibleIndex = 8
        '
        'colPdfText
        '
        Me.colPdfText.FieldName = "PdfText"
        Me.colPdfText.Name = "colPdfText"
        Me.colPdfText.Visible = True
        Me.colPdfText.VisibleIndex = 9
        '
        'colPath
        '
        Me.colPath.FieldName = "Path"
        Me.colPath.Name = "colPath"
        Me.colPath.Visible = True
        Me.colPath.VisibleIndex = 10
        '
        'colDateiname
        '
        Me.colDateiname.FieldName = "Dateiname"
        Me.colDateiname.Name = "colDateiname"
        Me.colDateiname.OptionsColumn.ReadOnly = True
        Me.colDateiname.Visible = True
        Me.colDateiname.VisibleIndex = 11
        '
        'colFileDateTime
        '
        Me.colFileDateTime.FieldName = "FileDateTime"
        Me.colFileDateTime.Name = "colFileDateTime"
        Me.colFileDateTime.Visible = True
        Me.colFileDateTime.VisibleIndex = 12
        '
        'colFileSize
        '
        Me.colFileSize.FieldName = "FileSize"
        Me.colFileSize.Name = "colFileSize"
        Me.colFileSize.Visible = True
        Me.colFileSize.VisibleIndex = 13
        '
        'colFileSizeText
        '
        Me.colFileSizeText.FieldName = "FileSizeText"
        Me.colFileSizeText.Name = "colFileSizeText"
        Me.colFileSizeText.OptionsColumn.ReadOnly = True
        Me.colFileSizeText.Visible = True
        Me.colFileSizeText.VisibleIndex = 14
        '
        'colFileHash
        '
        Me.colFileHash.FieldName = "FileHash"
        Me.colFileHash.Name = "colFileHash"
        Me.colFileHash.Visible = True
        Me.colFileHash.VisibleIndex = 15
        '
        'colHinzugefügtAm
        '
        Me.colHinzugefügtAm.FieldName = "HinzugefügtAm"
        Me.colHinzugefügtAm.Name = "colHinzugefügtAm"
        Me.colHinzugefügtAm.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtAm.Visible = True
        Me.colHinzugefügtAm.VisibleIndex = 16
        '
        'colHinzugefügtVon
        '
        Me.colHinzugefügtVon.FieldName = "HinzugefügtVon"
        Me.colHinzugefügtVon.Name = "colHinzugefügtVon"
        Me.colHinzugefügtVon.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtVon.Visible = True
        Me.colHinzugefügtVon.VisibleIndex = 17
        '
        'TabPageAktePfad
        '
        Me.TabPageAktePfad.Controls.Add(Me.GridControlAktePfad)
        Me.TabPageAktePfad.Name = "TabPageAktePfad"
        Me.TabPageAktePfad.Size = New System.Drawing.Size(579, 342)
        Me.TabPageAktePfad.Text = "Dokumente im Verzeichnis der Akte"
        '
        'TabControlBearbeitenVorschau
        '
        Me.TabControlBearbeitenVorschau.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControlBearbeitenVorschau.Location = New System.Drawing.Point(0, 0)
        Me.TabControlBearbeitenVorschau.Name = "TabControlBearbeitenVorschau"
        Me.TabControlBearbeitenVorschau.SelectedTabPage = Me.TabPageBearbeiten
        Me.TabControlBearbeitenVorschau.Size = New System.Drawing.Size(571, 370)
        Me.TabControlBearbeitenVorschau.TabIndex = 0
        Me.TabControlBearbeitenVorschau.TabPages.AddRange(New DevExpress.XtraTab.XtraTabPage() {Me.TabPageBearbeiten, Me.TabPageVorschau})
        '
        'TabPageBearbeiten
        '
        Me.TabPageBearbeiten.Controls.Add(Me.txtKommentar)
        Me.TabPageBearbeiten.Controls.Add(Me.LabelControl2)
        Me.TabPageBearbeiten.Controls.Add(Me.txtPdfText)
        Me.TabPageBearbeiten.Controls.Add(Me.LabelControl1)
        Me.TabPageBearbeiten.Controls.Add(Me.cboTyp)
        Me.TabPageBearbeiten.Controls.Add(Me.lblTyp)
        Me.TabPageBearbeiten.Controls.Add(Me.btnPath)
        Me.TabPageBearbeiten.Controls.Add(Me.txtPath)
        Me.TabPageBearbeiten.Controls.Add(Me.lblPath)
        Me.TabPageBearbeiten.Controls.Add(Me.chkPdfDrucken)
        Me.TabPageBearbeiten.Controls.Add(Me.chkSelected)
        Me.TabPageBearbeiten.Controls.Add(Me.lblWVL)
        Me.TabPageBearbeiten.Controls.Add(Me.dtpWVL)
        Me.TabPageBearbeiten.Controls.Add(Me.txtBezeichnung)
        Me.TabPageBearbeiten.Controls.Add(Me.lblBeschreibung)
        Me.TabPageBearbeiten.Name = "TabPageBearbeiten"
        Me.TabPageBearbeiten.Size = New System.Drawing.Size(565, 342)
        Me.TabPageBearbeiten.Text = "Link-Daten Bearbeiten"
        '
        'txtKommentar
        '
        Me.txtKommentar.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtKommentar.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "Memo", True))
        Me.txtKommentar.Location = New System.Drawing.Point(108, 133)
        Me.txtKommentar.Multiline = True
        Me.txtKommentar.Name = "txtKommentar"
        Me.txtKommentar.Size = New System.Drawing.Size(431, 69)
        Me.txtKommentar.TabIndex = 14
        '
        'LabelControl2
        '
        Me.LabelControl2.Location = New System.Drawing.Point(15, 133)
        Me.LabelControl2.Name = "LabelControl2"
        Me.LabelControl2.Size = New System.Drawing.Size(54, 13)
        Me.LabelControl2.TabIndex = 13
        Me.LabelControl2.Text = "Kommentar"
        '
        'txtPdfText
        '
        Me.txtPdfText.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPdfText.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "PdfText", True))
        Me.txtPdfText.Location = New System.Drawing.Point(108, 246)
        Me.txtPdfText.Multiline = True
        Me.txtPdfText.Name = "txtPdfText"
        Me.txtPdfText.Size = New System.Drawing.Size(431, 69)
        Me.txtPdfText.TabIndex = 12
        '
        'LabelControl1
        '
        Me.LabelControl1.Location = New System.Drawing.Point(108, 227)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(226, 13)
        Me.LabelControl1.TabIndex = 11
        Me.LabelControl1.Text = "Zusätzlicher Text für Ausgabe in PDF (optional)"
        '
        'cboTyp
        '
        Me.cboTyp.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "Typ", True))
        Me.cboTyp.FormattingEnabled = True
        Me.cboTyp.Items.AddRange(New Object() {"Anhang", "Anschreiben", "Beleg", "Kommentar", "Mahnschreiben", "Memo", "Rechnung", "Sonstiges", "Urteil", "Wiedervorlage"})
        Me.cboTyp.Location = New System.Drawing.Point(108, 21)
        Me.cboTyp.Name = "cboTyp"
        Me.cboTyp.Size = New System.Drawing.Size(146, 21)
        Me.cboTyp.Sorted = True
        Me.cboTyp.TabIndex = 10
        '
        'lblTyp
        '
        Me.lblTyp.Location = New System.Drawing.Point(15, 24)
        Me.lblTyp.Name = "lblTyp"
        Me.lblTyp.Size = New System.Drawing.Size(18, 13)
        Me.lblTyp.TabIndex = 9
        Me.lblTyp.Text = "Typ"
        '
        'btnPath
        '
        Me.btnPath.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnPath.Location = New System.Drawing.Point(508, 74)
        Me.btnPath.Name = "btnPath"
        Me.btnPath.Size = New System.Drawing.Size(31, 23)
        Me.btnPath.TabIndex = 8
        Me.btnPath.Text = "..."
        Me.btnPath.UseVisualStyleBackColor = True
        '
        'txtPath
        '
        Me.txtPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtPath.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "Path", True))
        Me.txtPath.Location = New System.Drawing.Point(108, 76)
        Me.txtPath.Name = "txtPath"
        Me.txtPath.Size = New System.Drawing.Size(402, 21)
        Me.txtPath.TabIndex = 7
        '
        'lblPath
        '
        Me.lblPath.Location = New System.Drawing.Point(15, 79)
        Me.lblPath.Name = "lblPath"
        Me.lblPath.Size = New System.Drawing.Size(22, 13)
        Me.lblPath.TabIndex = 6
        Me.lblPath.Text = "Pfad"
        '
        'chkPdfDrucken
        '
        Me.chkPdfDrucken.AutoSize = True
        Me.chkPdfDrucken.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DocumentLinkBindingSource, "DruckenMitPDF", True))
        Me.chkPdfDrucken.Location = New System.Drawing.Point(15, 208)
        Me.chkPdfDrucken.Name = "chkPdfDrucken"
        Me.chkPdfDrucken.Size = New System.Drawing.Size(294, 17)
        Me.chkPdfDrucken.TabIndex = 5
        Me.chkPdfDrucken.Text = "Zusammen mit PDF ausdrucken (PDFs zusammenführen)"
        Me.chkPdfDrucken.UseVisualStyleBackColor = True
        '
        'chkSelected
        '
        Me.chkSelected.AutoSize = True
        Me.chkSelected.DataBindings.Add(New System.Windows.Forms.Binding("Checked", Me.DocumentLinkBindingSource, "Selected", True))
        Me.chkSelected.Location = New System.Drawing.Point(284, 23)
        Me.chkSelected.Name = "chkSelected"
        Me.chkSelected.Size = New System.Drawing.Size(146, 17)
        Me.chkSelected.TabIndex = 4
        Me.chkSelected.Text = "Ausgewählt (Markierung)"
        Me.chkSelected.UseVisualStyleBackColor = True
        '
        'lblWVL
        '
        Me.lblWVL.Location = New System.Drawing.Point(15, 107)
        Me.lblWVL.Name = "lblWVL"
        Me.lblWVL.Size = New System.Drawing.Size(70, 13)
        Me.lblWVL.TabIndex = 3
        Me.lblWVL.Text = "Wiedervorlage"
        '
        'dtpWVL
        '
        Me.dtpWVL.CustomFormat = "dd.MM.yyyy HH:mm"
        Me.dtpWVL.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "Wiedervorlage", True))
        Me.dtpWVL.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpWVL.Location = New System.Drawing.Point(108, 103)
        Me.dtpWVL.Name = "dtpWVL"
        Me.dtpWVL.ShowCheckBox = True
        Me.dtpWVL.Size = New System.Drawing.Size(146, 21)
        Me.dtpWVL.TabIndex = 2
        '
        'txtBezeichnung
        '
        Me.txtBezeichnung.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtBezeichnung.DataBindings.Add(New System.Windows.Forms.Binding("Text", Me.DocumentLinkBindingSource, "Beschreibung", True))
        Me.txtBezeichnung.Location = New System.Drawing.Point(108, 48)
        Me.txtBezeichnung.Name = "txtBezeichnung"
        Me.txtBezeichnung.Size = New System.Drawing.Size(431, 21)
        Me.txtBezeichnung.TabIndex = 1
        '
        'lblBeschreibung
        '
        Me.lblBeschreibung.Location = New System.Drawing.Point(15, 51)
        Me.lblBeschreibung.Name = "lblBeschreibung"
        Me.lblBeschreibung.Size = New System.Drawing.Size(64, 13)
        Me.lblBeschreibung.TabIndex = 0
        Me.lblBeschreibung.Text = "Beschreibung"
        '
        'TabPageVorschau
        '
        Me.TabPageVorschau.Controls.Add(Me.PdfViewer1)
        Me.TabPageVorschau.Name = "TabPageVorschau"
        Me.TabPageVorschau.Size = New System.Drawing.Size(565, 342)
        Me.TabPageVorschau.Text = "Vorschau (PDF)"
        '
        'PdfViewer1
        '
        Me.PdfViewer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PdfViewer1.Location = New System.Drawing.Point(0, 0)
        Me.PdfViewer1.Name = "PdfViewer1"
        Me.PdfViewer1.Size = New System.Drawing.Size(565, 342)
        Me.PdfViewer1.TabIndex = 0
        '
        'GridControlAktePfad
        '
        Me.GridControlAktePfad.DataSource = Me.DocumentLinkBindingSource
        Me.GridControlAktePfad.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GridControlAktePfad.Location = New System.Drawing.Point(0, 0)
        Me.GridControlAktePfad.MainView = Me.GridViewAktePfad
        Me.GridControlAktePfad.Name = "GridControlAktePfad"
        Me.GridControlAktePfad.Size = New System.Drawing.Size(579, 342)
        Me.GridControlAktePfad.TabIndex = 1
        Me.GridControlAktePfad.ToolTipController = Me.ToolTipController1
        Me.GridControlAktePfad.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridViewAktePfad})
        '
        'GridViewAktePfad
        '
        Me.GridViewAktePfad.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.colID1, Me.colCreated1, Me.colSelected1, Me.colTyp1, Me.colDruckenMitPDF1, Me.colWiedervorlage1, Me.colWVL_shown1, Me.colBeschreibung1, Me.colMemo1, Me.colPdfText1, Me.colPath1, Me.colDateiname1, Me.colFileDateTime1, Me.colFileSize1, Me.colFileSizeText1, Me.colFileHash1, Me.colHinzugefügtAm1, Me.colHinzugefügtVon1})
        Me.GridViewAktePfad.GridControl = Me.GridControlAktePfad
        Me.GridViewAktePfad.Name = "GridViewAktePfad"
        Me.GridViewAktePfad.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewAktePfad.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridViewAktePfad.OptionsSelection.EnableAppearanceFocusedCell = False
        Me.GridViewAktePfad.OptionsSelection.UseIndicatorForSelection = False
        Me.GridViewAktePfad.OptionsView.ShowFilterPanelMode = DevExpress.XtraGrid.Views.Base.ShowFilterPanelMode.Never
        Me.GridViewAktePfad.OptionsView.ShowIndicator = False
        Me.GridViewAktePfad.OptionsView.ShowVerticalLines = DevExpress.Utils.DefaultBoolean.[False]
        '
        'GridColumn1
        '
        Me.GridColumn1.FieldName = "ID"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        '
        'GridColumn2
        '
        Me.GridColumn2.FieldName = "Created"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.ReadOnly = True
        '
        'colID1
        '
        Me.colID1.FieldName = "ID"
        Me.colID1.Name = "colID1"
        Me.colID1.OptionsColumn.ReadOnly = True
        Me.colID1.Visible = True
        Me.colID1.VisibleIndex = 0
        '
        'colCreated1
        '
        Me.colCreated1.FieldName = "Created"
        Me.colCreated1.Name = "colCreated1"
        Me.colCreated1.OptionsColumn.ReadOnly = True
        Me.colCreated1.Visible = True
        Me.colCreated1.VisibleIndex = 1
        '
        'colSelected1
        '
        Me.colSelected1.FieldName = "Selected"
        Me.colSelected1.Name = "colSelected1"
        Me.colSelected1.Visible = True
        Me.colSelected1.VisibleIndex = 2
        '
        'colTyp1
        '
        Me.colTyp1.FieldName = "Typ"
        Me.colTyp1.Name = "colTyp1"
        Me.colTyp1.Visible = True
        Me.colTyp1.VisibleIndex = 3
        '
        'colDruckenMitPDF1
        '
        Me.colDruckenMitPDF1.FieldName = "DruckenMitPDF"
        Me.colDruckenMitPDF1.Name = "colDruckenMitPDF1"
        Me.colDruckenMitPDF1.Visible = True
        Me.colDruckenMitPDF1.VisibleIndex = 4
        '
        'colWiedervorlage1
        '
        Me.colWiedervorlage1.FieldName = "Wiedervorlage"
        Me.colWiedervorlage1.Name = "colWiedervorlage1"
        Me.colWiedervorlage1.Visible = True
        Me.colWiedervorlage1.VisibleIndex = 5
        '
        'colWVL_shown1
        '
        Me.colWVL_shown1.FieldName = "WVL_shown"
        Me.colWVL_shown1.Name = "colWVL_shown1"
        Me.colWVL_shown1.Visible = True
        Me.colWVL_shown1.VisibleIndex = 6
        '
        'colBeschreibung1
        '
        Me.colBeschreibung1.FieldName = "Beschreibung"
        Me.colBeschreibung1.Name = "colBeschreibung1"
        Me.colBeschreibung1.Visible = True
        Me.colBeschreibung1.VisibleIndex = 7
        '
        'colMemo1
        '
        Me.colMemo1.FieldName = "Memo"
        Me.colMemo1.Name = "colMemo1"
        Me.colMemo1.Visible = True
        Me.colMemo1.VisibleIndex = 8
        '
        'colPdfText1
        '
        Me.colPdfText1.FieldName = "PdfText"
        Me.colPdfText1.Name = "colPdfText1"
        Me.colPdfText1.Visible = True
        Me.colPdfText1.VisibleIndex = 9
        '
        'colPath1
        '
        Me.colPath1.FieldName = "Path"
        Me.colPath1.Name = "colPath1"
        Me.colPath1.Visible = True
        Me.colPath1.VisibleIndex = 10
        '
        'colDateiname1
        '
        Me.colDateiname1.FieldName = "Dateiname"
        Me.colDateiname1.Name = "colDateiname1"
        Me.colDateiname1.OptionsColumn.ReadOnly = True
        Me.colDateiname1.Visible = True
        Me.colDateiname1.VisibleIndex = 11
        '
        'colFileDateTime1
        '
        Me.colFileDateTime1.FieldName = "FileDateTime"
        Me.colFileDateTime1.Name = "colFileDateTime1"
        Me.colFileDateTime1.Visible = True
        Me.colFileDateTime1.VisibleIndex = 12
        '
        'colFileSize1
        '
        Me.colFileSize1.FieldName = "FileSize"
        Me.colFileSize1.Name = "colFileSize1"
        Me.colFileSize1.Visible = True
        Me.colFileSize1.VisibleIndex = 13
        '
        'colFileSizeText1
        '
        Me.colFileSizeText1.FieldName = "FileSizeText"
        Me.colFileSizeText1.Name = "colFileSizeText1"
        Me.colFileSizeText1.OptionsColumn.ReadOnly = True
        Me.colFileSizeText1.Visible = True
        Me.colFileSizeText1.VisibleIndex = 14
        '
        'colFileHash1
        '
        Me.colFileHash1.FieldName = "FileHash"
        Me.colFileHash1.Name = "colFileHash1"
        Me.colFileHash1.Visible = True
        Me.colFileHash1.VisibleIndex = 15
        '
        'colHinzugefügtAm1
        '
        Me.colHinzugefügtAm1.FieldName = "HinzugefügtAm"
        Me.colHinzugefügtAm1.Name = "colHinzugefügtAm1"
        Me.colHinzugefügtAm1.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtAm1.Visible = True
        Me.colHinzugefügtAm1.VisibleIndex = 16
        '
        'colHinzugefügtVon1
        '
        Me.colHinzugefügtVon1.FieldName = "HinzugefügtVon"
        Me.colHinzugefügtVon1.Name = "colHinzugefügtVon1"
        Me.colHinzugefügtVon1.OptionsColumn.ReadOnly = True
        Me.colHinzugefügtVon1.Visible = True
        Me.colHinzugefügtVon1.VisibleIndex = 17
        '
        'ucViewDocuments
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(214, Byte), Integer))
        Me.Controls.Add(Me.SplitContainerControl1)
        Me.Controls.Add(Me.lblJournal)
        Me.MinimumSize = New System.Drawing.Size(780, 80)
        Me.Name = "ucViewDocuments"
        Me.Size = New System.Drawing.Size(1161, 370)
        Me.CMenuStripJournal.ResumeLayout(False)
        CType(Me.SplitContainerControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainerControl1.ResumeLayout(False)
        CType(Me.TabControlDokumente, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlDokumente.ResumeLayout(False)
        Me.TabPageDocumentLinks.ResumeLayout(False)
        CType(Me.GridControlDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DocumentLinkBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewDocuments, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPageAktePfad.ResumeLayout(False)
        CType(Me.TabControlBearbeitenVorschau, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControlBearbeitenVorschau.ResumeLayout(False)
        Me.TabPageBearbeiten.ResumeLayout(False)
        Me.TabPageBearbeiten.PerformLayout()
        Me.TabPageVorschau.ResumeLayout(False)
        CType(Me.GridControlAktePfad, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridViewAktePfad, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CMenuStripJournal As ContextMenuStrip
    Friend WithEvents CMenuStripJournalEditPosting As ToolStripMenuItem
    Friend WithEvents CMenuBuchungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CMenuBuchungDuplizierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents InfoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CMenuNeueBuchungAnlegenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpaltenbreitenAutomatischAnpassenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents lblJournal As Label
    Friend WithEvents BuchungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpaltenbreiteInklÜberschriftenAutomatischAnpassenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents AktuelleSpaltenbreitenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents GespeicherteSpaltenbreitenWiederherstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SpaltenbreitenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StandardSpaltenbreitenWiederherstellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents DokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ListeDerVerknüpftenDokumenteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EntryToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EntfernenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SplitContainerControl1 As DevExpress.XtraEditors.SplitContainerControl
    Friend WithEvents GridControlDocuments As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewDocuments As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents DocumentLinkBindingSource As BindingSource
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreated As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelected As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTyp As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDruckenMitPDF As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWiedervorlage As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWVL_shown As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBeschreibung As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemo As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPdfText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPath As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateiname As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileDateTime As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSize As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSizeText As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileHash As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtAm As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtVon As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents TabControlBearbeitenVorschau As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPageBearbeiten As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPageVorschau As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents PdfViewer1 As DevExpress.XtraPdfViewer.PdfViewer
    Friend WithEvents dtpWVL As DateTimePicker
    Friend WithEvents txtBezeichnung As TextBox
    Friend WithEvents lblBeschreibung As DevExpress.XtraEditors.LabelControl
    Friend WithEvents chkPdfDrucken As CheckBox
    Friend WithEvents chkSelected As CheckBox
    Friend WithEvents lblWVL As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnPath As Button
    Friend WithEvents txtPath As TextBox
    Friend WithEvents lblPath As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtKommentar As TextBox
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents txtPdfText As TextBox
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents cboTyp As ComboBox
    Friend WithEvents lblTyp As DevExpress.XtraEditors.LabelControl
    Friend WithEvents TabControlDokumente As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents TabPageDocumentLinks As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents TabPageAktePfad As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControlAktePfad As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridViewAktePfad As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents colID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colCreated1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colSelected1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTyp1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDruckenMitPDF1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWiedervorlage1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colWVL_shown1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colBeschreibung1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colMemo1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPdfText1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPath1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colDateiname1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileDateTime1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSize1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileSizeText1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFileHash1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtAm1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHinzugefügtVon1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
End Class
