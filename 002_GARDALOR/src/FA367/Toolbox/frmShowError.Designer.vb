Namespace FA367.Toolbox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmShowError
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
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

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    'Hinweis: Die folgende Prozedur ist für den Windows Form-Designer erforderlich.
    'Das Bearbeiten ist mit dem Windows Form-Designer möglich.  
    'Das Bearbeiten mit dem Code-Editor ist nicht möglich.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmShowError))
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtStacktrace = New System.Windows.Forms.TextBox()
        Me.txtException = New System.Windows.Forms.TextBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.txtErrorMessage = New System.Windows.Forms.TextBox()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        Me.chkAlwaysOnTop = New System.Windows.Forms.CheckBox()
        Me.picClose = New System.Windows.Forms.PictureBox()
        Me.picMin = New System.Windows.Forms.PictureBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnTeamviewer = New System.Windows.Forms.Button()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnSend.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnSend.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnSend.FlatAppearance.BorderSize = 0
        Me.btnSend.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnSend.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnSend.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnSend.ForeColor = System.Drawing.Color.White
        Me.btnSend.Location = New System.Drawing.Point(11, 474)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(277, 23)
        Me.btnSend.TabIndex = 100
        Me.btnSend.Text = "Fehler an it@firma.example senden"
        Me.btnSend.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Location = New System.Drawing.Point(292, 474)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(131, 23)
        Me.btnCancel.TabIndex = 101
        Me.btnCancel.Text = "Programm Abbrechen"
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(58, Byte), Integer), CType(CType(166, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Location = New System.Drawing.Point(427, 474)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(93, 23)
        Me.btnOK.TabIndex = 102
        Me.btnOK.Text = "&OK"
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.ForeColor = System.Drawing.Color.Gainsboro
        Me.Label3.Location = New System.Drawing.Point(100, 48)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(270, 39)
        Me.Label3.TabIndex = 103
        Me.Label3.Text = "Bitte beschreiben Sie uns kurz wie dieser aufgetreten ist" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "und senden uns dann dies" & _
    "en Fehler." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Wir werden diesen dann umgehend abstellen können."
        '
        'txtStacktrace
        '
        Me.txtStacktrace.BackColor = System.Drawing.Color.Gainsboro
        Me.txtStacktrace.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtStacktrace.Location = New System.Drawing.Point(3, 3)
        Me.txtStacktrace.Multiline = True
        Me.txtStacktrace.Name = "txtStacktrace"
        Me.txtStacktrace.ReadOnly = True
        Me.txtStacktrace.Size = New System.Drawing.Size(498, 134)
        Me.txtStacktrace.TabIndex = 105
        '
        'txtException
        '
        Me.txtException.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtException.Location = New System.Drawing.Point(0, 0)
        Me.txtException.Multiline = True
        Me.txtException.Name = "txtException"
        Me.txtException.ReadOnly = True
        Me.txtException.Size = New System.Drawing.Size(512, 169)
        Me.txtException.TabIndex = 106
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 0)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(512, 167)
        Me.TabControl1.TabIndex = 109
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.txtErrorMessage)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage1.Size = New System.Drawing.Size(504, 141)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Bitte beschreiben Sie hier, wie es zu dem Fehler kam..."
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'txtErrorMessage
        '
        Me.txtErrorMessage.BackColor = System.Drawing.Color.Gainsboro
        Me.txtErrorMessage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.txtErrorMessage.Location = New System.Drawing.Point(3, 3)
        Me.txtErrorMessage.Multiline = True
        Me.txtErrorMessage.Name = "txtErrorMessage"
        Me.txtErrorMessage.Size = New System.Drawing.Size(498, 135)
        Me.txtErrorMessage.TabIndex = 1
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtStacktrace)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3, 3, 3, 3)
        Me.TabPage2.Size = New System.Drawing.Size(504, 140)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Stack-Trace"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Location = New System.Drawing.Point(11, 101)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.txtException)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TabControl1)
        Me.SplitContainer1.Size = New System.Drawing.Size(512, 340)
        Me.SplitContainer1.SplitterDistance = 169
        Me.SplitContainer1.TabIndex = 110
        '
        'chkAlwaysOnTop
        '
        Me.chkAlwaysOnTop.BackColor = System.Drawing.Color.Transparent
        Me.chkAlwaysOnTop.Checked = True
        Me.chkAlwaysOnTop.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkAlwaysOnTop.ForeColor = System.Drawing.Color.FromArgb(CType(CType(98, Byte), Integer), CType(CType(177, Byte), Integer), CType(CType(208, Byte), Integer))
        Me.chkAlwaysOnTop.Location = New System.Drawing.Point(378, 72)
        Me.chkAlwaysOnTop.Name = "chkAlwaysOnTop"
        Me.chkAlwaysOnTop.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.chkAlwaysOnTop.Size = New System.Drawing.Size(145, 23)
        Me.chkAlwaysOnTop.TabIndex = 111
        Me.chkAlwaysOnTop.Text = "Fenster im Vordergrund"
        Me.chkAlwaysOnTop.UseVisualStyleBackColor = False
        '
        'picClose
        '
        Me.picClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picClose.BackColor = System.Drawing.Color.Transparent
        Me.picClose.Image = CType(resources.GetObject("picClose.Image"), System.Drawing.Image)
        Me.picClose.Location = New System.Drawing.Point(493, 2)
        Me.picClose.Name = "picClose"
        Me.picClose.Size = New System.Drawing.Size(38, 17)
        Me.picClose.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picClose.TabIndex = 113
        Me.picClose.TabStop = False
        '
        'picMin
        '
        Me.picMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMin.BackColor = System.Drawing.Color.Transparent
        Me.picMin.Image = CType(resources.GetObject("picMin.Image"), System.Drawing.Image)
        Me.picMin.Location = New System.Drawing.Point(464, 2)
        Me.picMin.Name = "picMin"
        Me.picMin.Size = New System.Drawing.Size(24, 17)
        Me.picMin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMin.TabIndex = 112
        Me.picMin.TabStop = False
        '
        'Label5
        '
        Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.Label5.Location = New System.Drawing.Point(-2, 502)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(532, 25)
        Me.Label5.TabIndex = 99
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblHeader
        '
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(7, Byte), Integer), CType(CType(118, Byte), Integer), CType(CType(160, Byte), Integer))
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHeader.Location = New System.Drawing.Point(-2, -2)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(532, 24)
        Me.lblHeader.TabIndex = 98
        Me.lblHeader.Text = "Forderungsaufstellung 367 - Fehler"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(182, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(100, 26)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(430, 16)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Es tut uns leid, aber in der Software ist ein Fehler aufgetreten!"
        '
        'Label1
        '
        Me.Label1.Image = My.Resources.Resources.warning_64
        Me.Label1.Location = New System.Drawing.Point(1, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 71)
        Me.Label1.TabIndex = 1
        '
        'btnTeamviewer
        '
        Me.btnTeamviewer.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnTeamviewer.BackColor = System.Drawing.Color.FromArgb(CType(CType(133, Byte), Integer), CType(CType(165, Byte), Integer), CType(CType(70, Byte), Integer))
        Me.btnTeamviewer.FlatAppearance.BorderSize = 0
        Me.btnTeamviewer.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnTeamviewer.FlatAppearance.MouseOverBackColor = System.Drawing.Color.YellowGreen
        Me.btnTeamviewer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnTeamviewer.ForeColor = System.Drawing.Color.White
        Me.btnTeamviewer.Image = CType(resources.GetObject("btnTeamviewer.Image"), System.Drawing.Image)
        Me.btnTeamviewer.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnTeamviewer.Location = New System.Drawing.Point(11, 447)
        Me.btnTeamviewer.Name = "btnTeamviewer"
        Me.btnTeamviewer.Size = New System.Drawing.Size(509, 23)
        Me.btnTeamviewer.TabIndex = 139
        Me.btnTeamviewer.Text = "Fernwartung / Support (Teamviewer)"
        Me.btnTeamviewer.UseVisualStyleBackColor = False
        '
        'frmShowError
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(535, 515)
        Me.Controls.Add(Me.btnTeamviewer)
        Me.Controls.Add(Me.picClose)
        Me.Controls.Add(Me.picMin)
        Me.Controls.Add(Me.chkAlwaysOnTop)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmShowError"
        Me.Text = "Es ist ein Fehler aufgetreten ..."
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel1.PerformLayout()
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        CType(Me.picClose, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblHeader As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtStacktrace As System.Windows.Forms.TextBox
    Friend WithEvents txtException As System.Windows.Forms.TextBox
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents txtErrorMessage As System.Windows.Forms.TextBox
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents chkAlwaysOnTop As System.Windows.Forms.CheckBox
    Friend WithEvents picClose As System.Windows.Forms.PictureBox
    Friend WithEvents picMin As System.Windows.Forms.PictureBox
    Friend WithEvents btnTeamviewer As System.Windows.Forms.Button
End Class
End Namespace
