<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class dxSelectReceipient
    Inherits DevExpress.XtraEditors.XtraForm

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(dxSelectReceipient))
        Me.lblFrage = New DevExpress.XtraEditors.LabelControl()
        Me.btnYes = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.LabelControl1 = New DevExpress.XtraEditors.LabelControl()
        Me.btnIgnore = New DevExpress.XtraEditors.SimpleButton()
        Me.chkShowOnPrint = New System.Windows.Forms.CheckBox()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.SimpleButton2 = New DevExpress.XtraEditors.SimpleButton()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.radUseDefaultTemplate = New System.Windows.Forms.RadioButton()
        Me.radChooseTemplate = New System.Windows.Forms.RadioButton()
        Me.btnNo = New DevExpress.XtraEditors.SimpleButton()
        Me.lblSchuldner = New System.Windows.Forms.Label()
        Me.lblGlaeubiger = New System.Windows.Forms.Label()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblFrage
        '
        Me.lblFrage.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFrage.Appearance.Options.UseTextOptions = True
        Me.lblFrage.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.lblFrage.Appearance.TextOptions.WordWrap = DevExpress.Utils.WordWrap.Wrap
        Me.lblFrage.AutoSizeMode = DevExpress.XtraEditors.LabelAutoSizeMode.Vertical
        Me.lblFrage.Location = New System.Drawing.Point(12, 33)
        Me.lblFrage.Name = "lblFrage"
        Me.lblFrage.Size = New System.Drawing.Size(318, 62)
        Me.lblFrage.TabIndex = 0
        Me.lblFrage.Text = resources.GetString("lblFrage.Text")
        '
        'btnYes
        '
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.ImageOptions.Image = CType(resources.GetObject("btnYes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYes.Location = New System.Drawing.Point(36, 173)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(262, 23)
        Me.btnYes.TabIndex = 1
        Me.btnYes.Text = "E-Mail an &Schuldner"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.ImageOptions.Image = CType(resources.GetObject("btnCancel.ImageOptions.Image"), System.Drawing.Image)
        Me.btnCancel.Location = New System.Drawing.Point(36, 343)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(262, 23)
        Me.btnCancel.TabIndex = 3
        Me.btnCancel.Text = "&Keine E-Mail erstellen"
        '
        'LabelControl1
        '
        Me.LabelControl1.Appearance.Font = New System.Drawing.Font("Tahoma", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelControl1.Appearance.Options.UseFont = True
        Me.LabelControl1.Location = New System.Drawing.Point(12, 13)
        Me.LabelControl1.Name = "LabelControl1"
        Me.LabelControl1.Size = New System.Drawing.Size(111, 16)
        Me.LabelControl1.TabIndex = 4
        Me.LabelControl1.Text = "E-Mail erstellen..."
        '
        'btnIgnore
        '
        Me.btnIgnore.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnIgnore.ImageOptions.Image = CType(resources.GetObject("btnIgnore.ImageOptions.Image"), System.Drawing.Image)
        Me.btnIgnore.Location = New System.Drawing.Point(36, 285)
        Me.btnIgnore.Name = "btnIgnore"
        Me.btnIgnore.Size = New System.Drawing.Size(262, 23)
        Me.btnIgnore.TabIndex = 5
        Me.btnIgnore.Text = "E-Mail &ohne Empfänger"
        '
        'chkShowOnPrint
        '
        Me.chkShowOnPrint.AutoSize = True
        Me.chkShowOnPrint.Location = New System.Drawing.Point(36, 380)
        Me.chkShowOnPrint.Name = "chkShowOnPrint"
        Me.chkShowOnPrint.Size = New System.Drawing.Size(238, 17)
        Me.chkShowOnPrint.TabIndex = 6
        Me.chkShowOnPrint.Text = "&Diesen Dialog immer beim Drucken anzeigen."
        Me.ToolTipController1.SetTitle(Me.chkShowOnPrint, "Anzeige dieses Dialogs")
        Me.ToolTipController1.SetToolTip(Me.chkShowOnPrint, "Sie können unter Extras - Anwaltsdaten und Speicherort einstellen, dass dieser DIa" &
        "log bei jedem Druckvorgang wieder angezeigt werden soll.")
        Me.chkShowOnPrint.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.GroupBox3)
        Me.GroupBox1.Controls.Add(Me.SimpleButton2)
        Me.GroupBox1.Location = New System.Drawing.Point(13, 323)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(320, 3)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(320, 3)
        Me.GroupBox3.TabIndex = 8
        Me.GroupBox3.TabStop = False
        '
        'SimpleButton2
        '
        Me.SimpleButton2.Anchor = System.Windows.Forms.AnchorStyles.Top
        Me.SimpleButton2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.SimpleButton2.ImageOptions.Image = CType(resources.GetObject("SimpleButton2.ImageOptions.Image"), System.Drawing.Image)
        Me.SimpleButton2.Location = New System.Drawing.Point(40, 12)
        Me.SimpleButton2.Name = "SimpleButton2"
        Me.SimpleButton2.Size = New System.Drawing.Size(240, 23)
        Me.SimpleButton2.TabIndex = 3
        Me.SimpleButton2.Text = "&Keine E-Mail erstellen"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 323)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(320, 3)
        Me.GroupBox2.TabIndex = 8
        Me.GroupBox2.TabStop = False
        '
        'radUseDefaultTemplate
        '
        Me.radUseDefaultTemplate.AutoSize = True
        Me.radUseDefaultTemplate.Checked = True
        Me.radUseDefaultTemplate.Location = New System.Drawing.Point(36, 110)
        Me.radUseDefaultTemplate.Name = "radUseDefaultTemplate"
        Me.radUseDefaultTemplate.Size = New System.Drawing.Size(166, 17)
        Me.radUseDefaultTemplate.TabIndex = 9
        Me.radUseDefaultTemplate.TabStop = True
        Me.radUseDefaultTemplate.Text = "Standard-Vorlage verwenden"
        Me.radUseDefaultTemplate.UseVisualStyleBackColor = True
        '
        'radChooseTemplate
        '
        Me.radChooseTemplate.AutoSize = True
        Me.radChooseTemplate.Location = New System.Drawing.Point(36, 133)
        Me.radChooseTemplate.Name = "radChooseTemplate"
        Me.radChooseTemplate.Size = New System.Drawing.Size(177, 17)
        Me.radChooseTemplate.TabIndex = 10
        Me.radChooseTemplate.Text = "Vorlage auswählen / bearbeiten"
        Me.radChooseTemplate.UseVisualStyleBackColor = True
        '
        'btnNo
        '
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.ImageOptions.Image = CType(resources.GetObject("btnNo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNo.Location = New System.Drawing.Point(36, 227)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(262, 23)
        Me.btnNo.TabIndex = 2
        Me.btnNo.Text = "E-Mail an &Gläubiger"
        '
        'lblSchuldner
        '
        Me.lblSchuldner.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSchuldner.ForeColor = System.Drawing.Color.Navy
        Me.lblSchuldner.Location = New System.Drawing.Point(36, 199)
        Me.lblSchuldner.Name = "lblSchuldner"
        Me.lblSchuldner.Size = New System.Drawing.Size(262, 13)
        Me.lblSchuldner.TabIndex = 11
        Me.lblSchuldner.Text = "Label1"
        '
        'lblGlaeubiger
        '
        Me.lblGlaeubiger.Font = New System.Drawing.Font("Tahoma", 8.25!, CType((System.Drawing.FontStyle.Bold Or System.Drawing.FontStyle.Italic), System.Drawing.FontStyle), System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblGlaeubiger.ForeColor = System.Drawing.Color.Navy
        Me.lblGlaeubiger.Location = New System.Drawing.Point(36, 253)
        Me.lblGlaeubiger.Name = "lblGlaeubiger"
        Me.lblGlaeubiger.Size = New System.Drawing.Size(262, 13)
        Me.lblGlaeubiger.TabIndex = 12
        Me.lblGlaeubiger.Text = "Label2"
        '
        'dxSelectReceipient
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(342, 411)
        Me.Controls.Add(Me.lblGlaeubiger)
        Me.Controls.Add(Me.lblSchuldner)
        Me.Controls.Add(Me.radChooseTemplate)
        Me.Controls.Add(Me.radUseDefaultTemplate)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.chkShowOnPrint)
        Me.Controls.Add(Me.btnIgnore)
        Me.Controls.Add(Me.LabelControl1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnNo)
        Me.Controls.Add(Me.btnYes)
        Me.Controls.Add(Me.lblFrage)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "dxSelectReceipient"
        Me.Text = "E-Mail erstellen"
        Me.GroupBox1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblFrage As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnYes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LabelControl1 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents btnIgnore As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkShowOnPrint As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents radUseDefaultTemplate As RadioButton
    Friend WithEvents radChooseTemplate As RadioButton
    Friend WithEvents btnNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblSchuldner As Label
    Friend WithEvents lblGlaeubiger As Label
End Class
