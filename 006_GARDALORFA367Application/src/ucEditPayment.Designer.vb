Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucEditPayment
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
    Private components As IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.UcEditReference1 = New GARDALOR.FA367.Application.ucEditReference()
        Me.radDefinedPayment = New System.Windows.Forms.RadioButton()
        Me.rad367 = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.UcEditReference1)
        Me.GroupBox1.Controls.Add(Me.radDefinedPayment)
        Me.GroupBox1.Controls.Add(Me.rad367)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(738, 291)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Verrechnung"
        '
        'UcEditReference1
        '
        Me.UcEditReference1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UcEditReference1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.UcEditReference1.Location = New System.Drawing.Point(12, 40)
        Me.UcEditReference1.Name = "UcEditReference1"
        Me.UcEditReference1.Size = New System.Drawing.Size(718, 246)
        Me.UcEditReference1.TabIndex = 50
        '
        'radDefinedPayment
        '
        Me.radDefinedPayment.AutoSize = True
        Me.radDefinedPayment.Location = New System.Drawing.Point(100, 19)
        Me.radDefinedPayment.Name = "radDefinedPayment"
        Me.radDefinedPayment.Size = New System.Drawing.Size(159, 17)
        Me.radDefinedPayment.TabIndex = 49
        Me.radDefinedPayment.TabStop = True
        Me.radDefinedPayment.Text = "&Schuldner bestimmt Zahlung"
        Me.radDefinedPayment.UseVisualStyleBackColor = True
        '
        'rad367
        '
        Me.rad367.AutoSize = True
        Me.rad367.Checked = True
        Me.rad367.Location = New System.Drawing.Point(14, 19)
        Me.rad367.Name = "rad367"
        Me.rad367.Size = New System.Drawing.Size(79, 17)
        Me.rad367.TabIndex = 48
        Me.rad367.TabStop = True
        Me.rad367.Text = "nach § &367"
        Me.rad367.UseVisualStyleBackColor = True
        '
        'ucEditPayment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Controls.Add(Me.GroupBox1)
        Me.Name = "ucEditPayment"
        Me.Size = New System.Drawing.Size(738, 291)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents radDefinedPayment As System.Windows.Forms.RadioButton
    Friend WithEvents rad367 As System.Windows.Forms.RadioButton
    Friend WithEvents UcEditReference1 As ucEditReference
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
