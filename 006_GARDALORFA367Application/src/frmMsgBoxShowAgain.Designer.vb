<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmMsgBoxShowAgain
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMsgBoxShowAgain))
        Me.lblText = New System.Windows.Forms.Label()
        Me.chkShowAgain = New System.Windows.Forms.CheckBox()
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.btnYes = New DevExpress.XtraEditors.SimpleButton()
        Me.btnNo = New DevExpress.XtraEditors.SimpleButton()
        Me.ToolTipController1 = New DevExpress.Utils.ToolTipController(Me.components)
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblText
        '
        Me.lblText.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblText.AutoEllipsis = True
        Me.lblText.Font = New System.Drawing.Font("Calibri", 11.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblText.Location = New System.Drawing.Point(13, 48)
        Me.lblText.Name = "lblText"
        Me.lblText.Size = New System.Drawing.Size(463, 86)
        Me.lblText.TabIndex = 0
        Me.lblText.Text = "Text"
        Me.ToolTipController1.SetTitle(Me.lblText, "Hinweis auf verjährte Zinsen")
        Me.ToolTipController1.SetToolTip(Me.lblText, resources.GetString("lblText.ToolTip"))
        Me.ToolTipController1.SetToolTipIconType(Me.lblText, DevExpress.Utils.ToolTipIconType.Information)
        '
        'chkShowAgain
        '
        Me.chkShowAgain.AutoSize = True
        Me.chkShowAgain.Checked = True
        Me.chkShowAgain.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkShowAgain.Font = New System.Drawing.Font("Calibri", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkShowAgain.Location = New System.Drawing.Point(29, 142)
        Me.chkShowAgain.Name = "chkShowAgain"
        Me.chkShowAgain.Size = New System.Drawing.Size(431, 18)
        Me.chkShowAgain.TabIndex = 3
        Me.chkShowAgain.Text = "Diesen Dialog beim nächsten Öffnen des Dokuments ggf. erneut anzeigen."
        Me.chkShowAgain.UseVisualStyleBackColor = True
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 4
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.74858!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 94.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 96.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 49.25142!))
        Me.TableLayoutPanel1.Controls.Add(Me.btnYes, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.btnNo, 2, 1)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 173)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 5.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(489, 37)
        Me.TableLayoutPanel1.TabIndex = 4
        '
        'btnYes
        '
        Me.btnYes.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnYes.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.btnYes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnYes.ImageOptions.Image = CType(resources.GetObject("btnYes.ImageOptions.Image"), System.Drawing.Image)
        Me.btnYes.Location = New System.Drawing.Point(153, 7)
        Me.btnYes.Margin = New System.Windows.Forms.Padding(2)
        Me.btnYes.Name = "btnYes"
        Me.btnYes.Size = New System.Drawing.Size(90, 23)
        Me.btnYes.TabIndex = 9
        Me.btnYes.Text = "&Ja"
        '
        'btnNo
        '
        Me.btnNo.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.Flat
        Me.btnNo.DialogResult = System.Windows.Forms.DialogResult.No
        Me.btnNo.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnNo.ImageOptions.Image = CType(resources.GetObject("btnNo.ImageOptions.Image"), System.Drawing.Image)
        Me.btnNo.Location = New System.Drawing.Point(247, 7)
        Me.btnNo.Margin = New System.Windows.Forms.Padding(2)
        Me.btnNo.Name = "btnNo"
        Me.btnNo.Size = New System.Drawing.Size(92, 23)
        Me.btnNo.TabIndex = 9
        Me.btnNo.Text = "&Nein"
        '
        'lblTitle
        '
        Me.lblTitle.AutoEllipsis = True
        Me.lblTitle.Font = New System.Drawing.Font("Calibri", 12.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(13, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(463, 23)
        Me.lblTitle.TabIndex = 5
        Me.lblTitle.Text = "Titel"
        '
        'frmMsgBoxShowAgain
        '
        Me.AcceptButton = Me.btnYes
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnNo
        Me.ClientSize = New System.Drawing.Size(489, 210)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.chkShowAgain)
        Me.Controls.Add(Me.lblText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmMsgBoxShowAgain"
        Me.Text = "frmMsgBoxShowAgain"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblText As Label
    Friend WithEvents chkShowAgain As CheckBox
    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents ToolTipController1 As DevExpress.Utils.ToolTipController
    Friend WithEvents btnYes As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnNo As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents lblTitle As Label
End Class
