<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucEditInterestChange
    Inherits System.Windows.Forms.UserControl

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.grpVerzinsung = New System.Windows.Forms.GroupBox()
        Me.PanelVerzinsung = New System.Windows.Forms.Panel()
        Me.chkZinsenEZB = New System.Windows.Forms.CheckBox()
        Me.RadZinslos = New System.Windows.Forms.RadioButton()
        Me.radZinsen9percent = New System.Windows.Forms.RadioButton()
        Me.lblFKPercent = New System.Windows.Forms.Label()
        Me.numZinsenPercentage = New System.Windows.Forms.NumericUpDown()
        Me.radZinsenUserDefined = New System.Windows.Forms.RadioButton()
        Me.radZinsen8percent = New System.Windows.Forms.RadioButton()
        Me.radZinsen5Percent = New System.Windows.Forms.RadioButton()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.grpVerzinsung.SuspendLayout()
        Me.PanelVerzinsung.SuspendLayout()
        CType(Me.numZinsenPercentage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grpVerzinsung
        '
        Me.grpVerzinsung.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.grpVerzinsung.Controls.Add(Me.PanelVerzinsung)
        Me.grpVerzinsung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grpVerzinsung.ForeColor = System.Drawing.Color.Black
        Me.grpVerzinsung.Location = New System.Drawing.Point(0, 0)
        Me.grpVerzinsung.Name = "grpVerzinsung"
        Me.grpVerzinsung.Size = New System.Drawing.Size(448, 198)
        Me.grpVerzinsung.TabIndex = 27
        Me.grpVerzinsung.TabStop = False
        Me.grpVerzinsung.Text = "Verzinsung Forderung"
        '
        'PanelVerzinsung
        '
        Me.PanelVerzinsung.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.PanelVerzinsung.Controls.Add(Me.chkZinsenEZB)
        Me.PanelVerzinsung.Controls.Add(Me.RadZinslos)
        Me.PanelVerzinsung.Controls.Add(Me.radZinsen9percent)
        Me.PanelVerzinsung.Controls.Add(Me.lblFKPercent)
        Me.PanelVerzinsung.Controls.Add(Me.numZinsenPercentage)
        Me.PanelVerzinsung.Controls.Add(Me.radZinsenUserDefined)
        Me.PanelVerzinsung.Controls.Add(Me.radZinsen8percent)
        Me.PanelVerzinsung.Controls.Add(Me.radZinsen5Percent)
        Me.PanelVerzinsung.Dock = System.Windows.Forms.DockStyle.Fill
        Me.PanelVerzinsung.Location = New System.Drawing.Point(3, 22)
        Me.PanelVerzinsung.Name = "PanelVerzinsung"
        Me.PanelVerzinsung.Size = New System.Drawing.Size(442, 173)
        Me.PanelVerzinsung.TabIndex = 11
        '
        'chkZinsenEZB
        '
        Me.chkZinsenEZB.AutoSize = True
        Me.chkZinsenEZB.Enabled = False
        Me.chkZinsenEZB.ForeColor = System.Drawing.Color.Black
        Me.chkZinsenEZB.Location = New System.Drawing.Point(286, 89)
        Me.chkZinsenEZB.Name = "chkZinsenEZB"
        Me.chkZinsenEZB.Size = New System.Drawing.Size(138, 24)
        Me.chkZinsenEZB.TabIndex = 5
        Me.chkZinsenEZB.Text = "über Basiszins"
        Me.chkZinsenEZB.UseVisualStyleBackColor = True
        '
        'RadZinslos
        '
        Me.RadZinslos.AutoSize = True
        Me.RadZinslos.ForeColor = System.Drawing.Color.Black
        Me.RadZinslos.Location = New System.Drawing.Point(8, 118)
        Me.RadZinslos.Name = "RadZinslos"
        Me.RadZinslos.Size = New System.Drawing.Size(121, 24)
        Me.RadZinslos.TabIndex = 18
        Me.RadZinslos.Text = "Zinslos (0%)"
        Me.ToolTip1.SetToolTip(Me.RadZinslos, "In der Regel wählen Sie 5% über Baisszins bei privaten Schuldnern.")
        Me.RadZinslos.UseVisualStyleBackColor = True
        '
        'radZinsen9percent
        '
        Me.radZinsen9percent.AutoSize = True
        Me.radZinsen9percent.ForeColor = System.Drawing.Color.Black
        Me.radZinsen9percent.Location = New System.Drawing.Point(8, 62)
        Me.radZinsen9percent.Name = "radZinsen9percent"
        Me.radZinsen9percent.Size = New System.Drawing.Size(164, 24)
        Me.radZinsen9percent.TabIndex = 17
        Me.radZinsen9percent.Text = "9% über Basiszins"
        Me.ToolTip1.SetToolTip(Me.radZinsen9percent, "In der Regel wählen Sie 9% über Baisszins bei gewerblichen Schuldnern wenn das Sc" &
        "huldverhältnis NACH dem 28.07.2014 entstanden ist.")
        Me.radZinsen9percent.UseVisualStyleBackColor = True
        '
        'lblFKPercent
        '
        Me.lblFKPercent.AutoSize = True
        Me.lblFKPercent.Enabled = False
        Me.lblFKPercent.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFKPercent.ForeColor = System.Drawing.Color.Black
        Me.lblFKPercent.Location = New System.Drawing.Point(252, 89)
        Me.lblFKPercent.Name = "lblFKPercent"
        Me.lblFKPercent.Size = New System.Drawing.Size(31, 25)
        Me.lblFKPercent.TabIndex = 16
        Me.lblFKPercent.Text = "%"
        '
        'numZinsenPercentage
        '
        Me.numZinsenPercentage.DecimalPlaces = 2
        Me.numZinsenPercentage.Enabled = False
        Me.numZinsenPercentage.ForeColor = System.Drawing.Color.Black
        Me.numZinsenPercentage.Location = New System.Drawing.Point(180, 88)
        Me.numZinsenPercentage.Name = "numZinsenPercentage"
        Me.numZinsenPercentage.Size = New System.Drawing.Size(72, 26)
        Me.numZinsenPercentage.TabIndex = 4
        Me.numZinsenPercentage.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'radZinsenUserDefined
        '
        Me.radZinsenUserDefined.AutoSize = True
        Me.radZinsenUserDefined.ForeColor = System.Drawing.Color.Black
        Me.radZinsenUserDefined.Location = New System.Drawing.Point(8, 90)
        Me.radZinsenUserDefined.Name = "radZinsenUserDefined"
        Me.radZinsenUserDefined.Size = New System.Drawing.Size(156, 24)
        Me.radZinsenUserDefined.TabIndex = 3
        Me.radZinsenUserDefined.Text = "Benutzerdefiniert"
        Me.ToolTip1.SetToolTip(Me.radZinsenUserDefined, "Wenn Sie einen anderen Zinssatz vereinbart haben oder dieser vom Gericht festgele" &
        "gt wurde, wählen Sie ""Benutzerdefiniert""")
        Me.radZinsenUserDefined.UseVisualStyleBackColor = True
        '
        'radZinsen8percent
        '
        Me.radZinsen8percent.AutoSize = True
        Me.radZinsen8percent.ForeColor = System.Drawing.Color.Black
        Me.radZinsen8percent.Location = New System.Drawing.Point(8, 34)
        Me.radZinsen8percent.Name = "radZinsen8percent"
        Me.radZinsen8percent.Size = New System.Drawing.Size(164, 24)
        Me.radZinsen8percent.TabIndex = 2
        Me.radZinsen8percent.Text = "8% über Basiszins"
        Me.ToolTip1.SetToolTip(Me.radZinsen8percent, "In der Regel wählen Sie 8% über Baisszins bei gewerblichen Schuldnern wenn das Sc" &
        "huldverhältnis VOR dem 29.07.2014 entstanden ist.")
        Me.radZinsen8percent.UseVisualStyleBackColor = True
        '
        'radZinsen5Percent
        '
        Me.radZinsen5Percent.AutoSize = True
        Me.radZinsen5Percent.ForeColor = System.Drawing.Color.Black
        Me.radZinsen5Percent.Location = New System.Drawing.Point(8, 6)
        Me.radZinsen5Percent.Name = "radZinsen5Percent"
        Me.radZinsen5Percent.Size = New System.Drawing.Size(164, 24)
        Me.radZinsen5Percent.TabIndex = 1
        Me.radZinsen5Percent.Text = "5% über Basiszins"
        Me.ToolTip1.SetToolTip(Me.radZinsen5Percent, "In der Regel wählen Sie 5% über Baisszins bei privaten Schuldnern.")
        Me.radZinsen5Percent.UseVisualStyleBackColor = True
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'ucEditInterestChange
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(9.0!, 20.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.grpVerzinsung)
        Me.Name = "ucEditInterestChange"
        Me.Size = New System.Drawing.Size(448, 198)
        Me.grpVerzinsung.ResumeLayout(False)
        Me.PanelVerzinsung.ResumeLayout(False)
        Me.PanelVerzinsung.PerformLayout()
        CType(Me.numZinsenPercentage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grpVerzinsung As System.Windows.Forms.GroupBox
    Friend WithEvents PanelVerzinsung As System.Windows.Forms.Panel
    Friend WithEvents lblFKPercent As System.Windows.Forms.Label
    Friend WithEvents numZinsenPercentage As System.Windows.Forms.NumericUpDown
    Friend WithEvents chkZinsenEZB As System.Windows.Forms.CheckBox
    Friend WithEvents radZinsenUserDefined As System.Windows.Forms.RadioButton
    Friend WithEvents radZinsen8percent As System.Windows.Forms.RadioButton
    Friend WithEvents radZinsen5Percent As System.Windows.Forms.RadioButton
    Friend WithEvents radZinsen9percent As RadioButton
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents RadZinslos As RadioButton
End Class
