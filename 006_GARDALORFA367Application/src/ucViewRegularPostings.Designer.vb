<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucViewRegularPostings
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucViewRegularPostings))
        Me.DataGridView367 = New System.Windows.Forms.DataGridView()
        Me.CMenuStripJournal = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.CMenuStripJournalEditPosting = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuchungLöschenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BuchungDuplizierenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelZusammenFassung = New System.Windows.Forms.Panel()
        Me.lblNoPaymentPlan = New System.Windows.Forms.Label()
        Me.lblVollstaendigeTilgung = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnCreateSuggestedPostings = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNew = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCalcAmortization = New DevExpress.XtraEditors.SimpleButton()
        CType(Me.DataGridView367, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CMenuStripJournal.SuspendLayout()
        Me.PanelZusammenFassung.SuspendLayout()
        Me.SuspendLayout()
        '
        'DataGridView367
        '
        Me.DataGridView367.AllowUserToAddRows = False
        Me.DataGridView367.AllowUserToDeleteRows = False
        Me.DataGridView367.AllowUserToResizeRows = False
        Me.DataGridView367.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DataGridView367.BackgroundColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.DataGridView367.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.DataGridView367.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.[Single]
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.InactiveCaptionText
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView367.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView367.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView367.ContextMenuStrip = Me.CMenuStripJournal
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.DataGridView367.DefaultCellStyle = DataGridViewCellStyle2
        Me.DataGridView367.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridView367.Location = New System.Drawing.Point(-1, 73)
        Me.DataGridView367.MultiSelect = False
        Me.DataGridView367.Name = "DataGridView367"
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView367.RowHeadersDefaultCellStyle = DataGridViewCellStyle3
        Me.DataGridView367.RowHeadersVisible = False
        Me.DataGridView367.RowHeadersWidth = 62
        Me.DataGridView367.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DataGridView367.Size = New System.Drawing.Size(852, 369)
        Me.DataGridView367.TabIndex = 13
        '
        'CMenuStripJournal
        '
        Me.CMenuStripJournal.ImageScalingSize = New System.Drawing.Size(24, 24)
        Me.CMenuStripJournal.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CMenuStripJournalEditPosting, Me.BuchungLöschenToolStripMenuItem, Me.BuchungDuplizierenToolStripMenuItem})
        Me.CMenuStripJournal.Name = "CMenuStripJournal"
        Me.CMenuStripJournal.Size = New System.Drawing.Size(184, 70)
        '
        'CMenuStripJournalEditPosting
        '
        Me.CMenuStripJournalEditPosting.Name = "CMenuStripJournalEditPosting"
        Me.CMenuStripJournalEditPosting.Size = New System.Drawing.Size(183, 22)
        Me.CMenuStripJournalEditPosting.Text = "Buchung bearbeiten"
        '
        'BuchungLöschenToolStripMenuItem
        '
        Me.BuchungLöschenToolStripMenuItem.Name = "BuchungLöschenToolStripMenuItem"
        Me.BuchungLöschenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.BuchungLöschenToolStripMenuItem.Text = "Buchung löschen"
        '
        'BuchungDuplizierenToolStripMenuItem
        '
        Me.BuchungDuplizierenToolStripMenuItem.Name = "BuchungDuplizierenToolStripMenuItem"
        Me.BuchungDuplizierenToolStripMenuItem.Size = New System.Drawing.Size(183, 22)
        Me.BuchungDuplizierenToolStripMenuItem.Text = "Buchung duplizieren"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.White
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(362, 15)
        Me.Label1.TabIndex = 14
        Me.Label1.Text = "Liste der automatischen (wiederkehrenden) Buchungen"
        '
        'Label2
        '
        Me.Label2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(2, 20)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(831, 15)
        Me.Label2.TabIndex = 15
        Me.Label2.Text = "Definieren Sie hier zukünftige (einmalige oder wiederholte) Buchungen. Automat. Za" & _
    "hlungen sind die Voraussetzung z. Erstellen eines Zahlungsplanes."
        '
        'PanelZusammenFassung
        '
        Me.PanelZusammenFassung.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.PanelZusammenFassung.Controls.Add(Me.lblNoPaymentPlan)
        Me.PanelZusammenFassung.Controls.Add(Me.lblVollstaendigeTilgung)
        Me.PanelZusammenFassung.Controls.Add(Me.Label13)
        Me.PanelZusammenFassung.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelZusammenFassung.Location = New System.Drawing.Point(0, 408)
        Me.PanelZusammenFassung.Name = "PanelZusammenFassung"
        Me.PanelZusammenFassung.Size = New System.Drawing.Size(851, 35)
        Me.PanelZusammenFassung.TabIndex = 16
        '
        'lblNoPaymentPlan
        '
        Me.lblNoPaymentPlan.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblNoPaymentPlan.AutoSize = True
        Me.lblNoPaymentPlan.Location = New System.Drawing.Point(414, 12)
        Me.lblNoPaymentPlan.Name = "lblNoPaymentPlan"
        Me.lblNoPaymentPlan.Size = New System.Drawing.Size(430, 13)
        Me.lblNoPaymentPlan.TabIndex = 12
        Me.lblNoPaymentPlan.Text = "Die aktuellen Daten führen nie zu einer vollständigen Tilgung. Kein Zahlungsplan " & _
    "möglich."
        Me.lblNoPaymentPlan.Visible = False
        '
        'lblVollstaendigeTilgung
        '
        Me.lblVollstaendigeTilgung.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblVollstaendigeTilgung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblVollstaendigeTilgung.Location = New System.Drawing.Point(187, 7)
        Me.lblVollstaendigeTilgung.Name = "lblVollstaendigeTilgung"
        Me.lblVollstaendigeTilgung.Size = New System.Drawing.Size(77, 23)
        Me.lblVollstaendigeTilgung.TabIndex = 11
        Me.lblVollstaendigeTilgung.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblVollstaendigeTilgung.Visible = False
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 12)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(151, 13)
        Me.Label13.TabIndex = 10
        Me.Label13.Text = "vollst. Tilgung voraussichtl. am"
        Me.Label13.Visible = False
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'btnCreateSuggestedPostings
        '
        Me.btnCreateSuggestedPostings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCreateSuggestedPostings.ImageOptions.Image = CType(resources.GetObject("btnCreateSuggestedPostings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCreateSuggestedPostings.Location = New System.Drawing.Point(304, 41)
        Me.btnCreateSuggestedPostings.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCreateSuggestedPostings.Name = "btnCreateSuggestedPostings"
        Me.btnCreateSuggestedPostings.Size = New System.Drawing.Size(268, 27)
        Me.btnCreateSuggestedPostings.TabIndex = 20
        Me.btnCreateSuggestedPostings.Text = "(vorliegende) Buchungen JETZT erzeugen"
        '
        'btnNew
        '
        Me.btnNew.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnNew.ImageOptions.Image = My.Resources.Resources.plus_16
        Me.btnNew.Location = New System.Drawing.Point(4, 41)
        Me.btnNew.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(278, 27)
        Me.btnNew.TabIndex = 19
        Me.btnNew.Text = "Neue automatische Buchung anlegen"
        '
        'btnCalcAmortization
        '
        Me.btnCalcAmortization.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnCalcAmortization.ImageOptions.Image = My.Resources.Resources.calculatesheet_32x32
        Me.btnCalcAmortization.Location = New System.Drawing.Point(595, 41)
        Me.btnCalcAmortization.Margin = New System.Windows.Forms.Padding(2)
        Me.btnCalcAmortization.Name = "btnCalcAmortization"
        Me.btnCalcAmortization.Size = New System.Drawing.Size(256, 27)
        Me.btnCalcAmortization.TabIndex = 21
        Me.btnCalcAmortization.Text = "Tilgungsrate berechnen"
        '
        'ucViewRegularPostings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Controls.Add(Me.btnCalcAmortization)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnCreateSuggestedPostings)
        Me.Controls.Add(Me.DataGridView367)
        Me.Controls.Add(Me.PanelZusammenFassung)
        Me.MinimumSize = New System.Drawing.Size(788, 300)
        Me.Name = "ucViewRegularPostings"
        Me.Size = New System.Drawing.Size(851, 443)
        CType(Me.DataGridView367, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CMenuStripJournal.ResumeLayout(False)
        Me.PanelZusammenFassung.ResumeLayout(False)
        Me.PanelZusammenFassung.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DataGridView367 As DataGridView
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents PanelZusammenFassung As Panel
    Friend WithEvents lblVollstaendigeTilgung As Label
    Friend WithEvents Label13 As Label
    Friend WithEvents lblNoPaymentPlan As Label
    Friend WithEvents CMenuStripJournal As ContextMenuStrip
    Friend WithEvents CMenuStripJournalEditPosting As ToolStripMenuItem
    Friend WithEvents BuchungLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BuchungDuplizierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents btnNew As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCreateSuggestedPostings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCalcAmortization As DevExpress.XtraEditors.SimpleButton
End Class
