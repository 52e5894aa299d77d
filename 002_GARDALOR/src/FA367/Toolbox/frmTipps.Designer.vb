Namespace FA367.Toolbox
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmTipps
    Inherits System.Windows.Forms.Form

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        WebBrowser1 = New WebBrowser()
        SplitContainer1 = New SplitContainer()
        btnCancel = New Button()
        chkShowOnStart = New CheckBox()
        Button1 = New Button()
        lblTitle = New Label()
        DirectCast(SplitContainer1, ComponentModel.ISupportInitialize).BeginInit()
        SplitContainer1.Panel1.SuspendLayout()
        SplitContainer1.Panel2.SuspendLayout()
        SplitContainer1.SuspendLayout()
        SuspendLayout()
        ' 
        ' WebBrowser1
        ' 
        WebBrowser1.Dock = DockStyle.Fill
        WebBrowser1.Location = New Point(0, 0)
        WebBrowser1.MinimumSize = New Size(20, 20)
        WebBrowser1.Name = "WebBrowser1"
        WebBrowser1.Size = New Size(800, 433)
        WebBrowser1.TabIndex = 0
        ' 
        ' SplitContainer1
        ' 
        SplitContainer1.Dock = DockStyle.Fill
        SplitContainer1.Location = New Point(0, 0)
        SplitContainer1.Name = "SplitContainer1"
        SplitContainer1.Orientation = Orientation.Horizontal
        ' 
        ' SplitContainer1.Panel1
        ' 
        SplitContainer1.Panel1.Controls.Add(WebBrowser1)
        ' 
        ' SplitContainer1.Panel2
        ' 
        SplitContainer1.Panel2.Controls.Add(lblTitle)
        SplitContainer1.Panel2.Controls.Add(Button1)
        SplitContainer1.Panel2.Controls.Add(chkShowOnStart)
        SplitContainer1.Panel2.Controls.Add(btnCancel)
        SplitContainer1.Size = New Size(800, 526)
        SplitContainer1.SplitterDistance = 433
        SplitContainer1.TabIndex = 2
        ' 
        ' btnCancel
        ' 
        btnCancel.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnCancel.BackColor = Color.WhiteSmoke
        btnCancel.Location = New Point(668, 41)
        btnCancel.Name = "btnCancel"
        btnCancel.Size = New Size(115, 36)
        btnCancel.TabIndex = 2
        btnCancel.Text = "Schließen"
        btnCancel.UseVisualStyleBackColor = False
        ' 
        ' chkShowOnStart
        ' 
        chkShowOnStart.AutoSize = True
        chkShowOnStart.Location = New Point(29, 48)
        chkShowOnStart.Name = "chkShowOnStart"
        chkShowOnStart.Size = New Size(318, 24)
        chkShowOnStart.TabIndex = 3
        chkShowOnStart.Text = "keine Tipps bei Programmstart anzeigen"
        chkShowOnStart.UseVisualStyleBackColor = True
        ' 
        ' Button1
        ' 
        Button1.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        Button1.Location = New Point(509, 41)
        Button1.Name = "Button1"
        Button1.Size = New Size(153, 36)
        Button1.TabIndex = 4
        Button1.Text = "nächster Tipp..."
        Button1.UseVisualStyleBackColor = True
        ' 
        ' lblTitle
        ' 
        lblTitle.AutoSize = True
        lblTitle.ForeColor = Color.DimGray
        lblTitle.Location = New Point(25, 12)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New Size(21, 20)
        lblTitle.TabIndex = 5
        lblTitle.Text = "..."
        ' 
        ' frmTipps
        ' 
        AutoScaleDimensions = New SizeF(9F, 20F)
        AutoScaleMode = AutoScaleMode.Font
        ClientSize = New Size(800, 526)
        Controls.Add(SplitContainer1)
        FormBorderStyle = FormBorderStyle.SizableToolWindow
        Name = "frmTipps"
        Text = "Tipps + Tricks"
        SplitContainer1.Panel1.ResumeLayout(False)
        SplitContainer1.Panel2.ResumeLayout(False)
        SplitContainer1.Panel2.PerformLayout()
        DirectCast(SplitContainer1, ComponentModel.ISupportInitialize).EndInit()
        SplitContainer1.ResumeLayout(False)
        ResumeLayout(False)
    End Sub

    Friend WithEvents WebBrowser1 As WebBrowser
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents Button1 As Button
    Friend WithEvents chkShowOnStart As CheckBox
    Friend WithEvents btnCancel As Button
    Friend WithEvents lblTitle As Label
End Class
End Namespace
