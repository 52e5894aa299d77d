<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class fInstallSkipUpdateAPI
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(fInstallSkipUpdateAPI))
        Me.Label70 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnReleaseNotes = New System.Windows.Forms.Button()
        Me.btnAbort = New System.Windows.Forms.Button()
        Me.lblHeader = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.picMin = New System.Windows.Forms.PictureBox()
        Me.lblCurrentVersion = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblOnlineVersion = New System.Windows.Forms.LinkLabel()
        Me.chkSkipThisVersion = New System.Windows.Forms.CheckBox()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.lblUpdateTyp = New System.Windows.Forms.Label()
        Me.lblKurzbeschreibung = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GridControl1 = New DevExpress.XtraGrid.GridControl()
        Me.GridView1 = New DevExpress.XtraGrid.Views.Grid.GridView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.Label8 = New System.Windows.Forms.Label()
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label70
        '
        Me.Label70.AutoSize = True
        Me.Label70.BackColor = System.Drawing.Color.Transparent
        Me.Label70.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label70.ForeColor = System.Drawing.Color.Black
        Me.Label70.Location = New System.Drawing.Point(143, 66)
        Me.Label70.Name = "Label70"
        Me.Label70.Size = New System.Drawing.Size(63, 13)
        Me.Label70.TabIndex = 84
        Me.Label70.Text = "Ihre Version"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Label1.Location = New System.Drawing.Point(13, 36)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(590, 13)
        Me.Label1.TabIndex = 88
        Me.Label1.Text = "Es liegt ein neues Update für die Forderungsaufstellung vor! Wollen dieses Update " &
    "nun herunterladen?"
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.btnOK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnOK.FlatAppearance.BorderSize = 0
        Me.btnOK.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnOK.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnOK.ForeColor = System.Drawing.Color.White
        Me.btnOK.Image = My.Resources.Resources.Accept_161
        Me.btnOK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnOK.Location = New System.Drawing.Point(16, 428)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(128, 25)
        Me.btnOK.TabIndex = 89
        Me.btnOK.Tag = "[color]"
        Me.btnOK.Text = "&Download"
        Me.ToolTip1.SetToolTip(Me.btnOK, "Update herunterladen und Installation starten")
        Me.btnOK.UseVisualStyleBackColor = False
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.BackColor = System.Drawing.Color.Gray
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatAppearance.BorderSize = 0
        Me.btnCancel.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnCancel.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCancel.ForeColor = System.Drawing.Color.White
        Me.btnCancel.Image = My.Resources.Resources.c1_image
        Me.btnCancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnCancel.Location = New System.Drawing.Point(460, 428)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(142, 25)
        Me.btnCancel.TabIndex = 90
        Me.btnCancel.Text = "Jetzt &nicht installieren"
        Me.btnCancel.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnCancel, "Vorgang abbrechen")
        Me.btnCancel.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "OpenFileDialog1"
        '
        'btnReleaseNotes
        '
        Me.btnReleaseNotes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnReleaseNotes.BackColor = System.Drawing.Color.Gray
        Me.btnReleaseNotes.DialogResult = System.Windows.Forms.DialogResult.Retry
        Me.btnReleaseNotes.FlatAppearance.BorderSize = 0
        Me.btnReleaseNotes.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnReleaseNotes.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnReleaseNotes.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnReleaseNotes.ForeColor = System.Drawing.Color.White
        Me.btnReleaseNotes.Image = My.Resources.Resources.globe2
        Me.btnReleaseNotes.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnReleaseNotes.Location = New System.Drawing.Point(146, 428)
        Me.btnReleaseNotes.Name = "btnReleaseNotes"
        Me.btnReleaseNotes.Size = New System.Drawing.Size(168, 25)
        Me.btnReleaseNotes.TabIndex = 116
        Me.btnReleaseNotes.Text = "&Releasenotes anzeigen"
        Me.btnReleaseNotes.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnReleaseNotes, "Alle Releasenotes zu neuen Versionen anzeigen")
        Me.btnReleaseNotes.UseVisualStyleBackColor = False
        '
        'btnAbort
        '
        Me.btnAbort.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAbort.BackColor = System.Drawing.Color.Gray
        Me.btnAbort.DialogResult = System.Windows.Forms.DialogResult.Abort
        Me.btnAbort.FlatAppearance.BorderSize = 0
        Me.btnAbort.FlatAppearance.MouseDownBackColor = System.Drawing.Color.CornflowerBlue
        Me.btnAbort.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.btnAbort.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnAbort.ForeColor = System.Drawing.Color.White
        Me.btnAbort.Image = My.Resources.Resources.c1_image
        Me.btnAbort.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.btnAbort.Location = New System.Drawing.Point(316, 428)
        Me.btnAbort.Name = "btnAbort"
        Me.btnAbort.Size = New System.Drawing.Size(142, 25)
        Me.btnAbort.TabIndex = 90
        Me.btnAbort.Text = "&Heute nicht installieren"
        Me.btnAbort.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ToolTip1.SetToolTip(Me.btnAbort, "... Dialog ab morgen wieder anzeigen")
        Me.btnAbort.UseVisualStyleBackColor = False
        '
        'lblHeader
        '
        Me.lblHeader.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblHeader.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.lblHeader.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblHeader.ForeColor = System.Drawing.Color.White
        Me.lblHeader.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.lblHeader.Location = New System.Drawing.Point(-2, -2)
        Me.lblHeader.Name = "lblHeader"
        Me.lblHeader.Size = New System.Drawing.Size(623, 24)
        Me.lblHeader.TabIndex = 92
        Me.lblHeader.Text = "Forderungsaufstellung Update"
        Me.lblHeader.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.White
        Me.Label3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.Location = New System.Drawing.Point(-141, 459)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(896, 24)
        Me.Label3.TabIndex = 93
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'picMin
        '
        Me.picMin.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.picMin.BackColor = System.Drawing.Color.Transparent
        Me.picMin.Image = CType(resources.GetObject("picMin.Image"), System.Drawing.Image)
        Me.picMin.Location = New System.Drawing.Point(588, 3)
        Me.picMin.Name = "picMin"
        Me.picMin.Size = New System.Drawing.Size(24, 17)
        Me.picMin.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.picMin.TabIndex = 113
        Me.picMin.TabStop = False
        '
        'lblCurrentVersion
        '
        Me.lblCurrentVersion.AutoSize = True
        Me.lblCurrentVersion.BackColor = System.Drawing.Color.Transparent
        Me.lblCurrentVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCurrentVersion.ForeColor = System.Drawing.Color.Black
        Me.lblCurrentVersion.Location = New System.Drawing.Point(269, 66)
        Me.lblCurrentVersion.Name = "lblCurrentVersion"
        Me.lblCurrentVersion.Size = New System.Drawing.Size(45, 16)
        Me.lblCurrentVersion.TabIndex = 114
        Me.lblCurrentVersion.Text = "1.0.0.0"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.Black
        Me.Label2.Location = New System.Drawing.Point(143, 93)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 117
        Me.Label2.Text = "Online Version"
        '
        'lblOnlineVersion
        '
        Me.lblOnlineVersion.AutoSize = True
        Me.lblOnlineVersion.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOnlineVersion.LinkColor = System.Drawing.Color.FromArgb(CType(CType(69, Byte), Integer), CType(CType(164, Byte), Integer), CType(CType(69, Byte), Integer))
        Me.lblOnlineVersion.Location = New System.Drawing.Point(269, 92)
        Me.lblOnlineVersion.Name = "lblOnlineVersion"
        Me.lblOnlineVersion.Size = New System.Drawing.Size(45, 16)
        Me.lblOnlineVersion.TabIndex = 119
        Me.lblOnlineVersion.TabStop = True
        Me.lblOnlineVersion.Text = "1.0.0.0"
        '
        'chkSkipThisVersion
        '
        Me.chkSkipThisVersion.AutoSize = True
        Me.chkSkipThisVersion.ForeColor = System.Drawing.Color.Black
        Me.chkSkipThisVersion.Location = New System.Drawing.Point(417, 92)
        Me.chkSkipThisVersion.Name = "chkSkipThisVersion"
        Me.chkSkipThisVersion.Size = New System.Drawing.Size(155, 17)
        Me.chkSkipThisVersion.TabIndex = 120
        Me.chkSkipThisVersion.Text = "Diese Version überspringen"
        Me.chkSkipThisVersion.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = My.Resources.Resources.Logo367
        Me.PictureBox1.Location = New System.Drawing.Point(16, 66)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(100, 94)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 121
        Me.PictureBox1.TabStop = False
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Black
        Me.Label4.Location = New System.Drawing.Point(143, 120)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(66, 13)
        Me.Label4.TabIndex = 122
        Me.Label4.Text = "Update-Typ:"
        '
        'lblUpdateTyp
        '
        Me.lblUpdateTyp.AutoSize = True
        Me.lblUpdateTyp.BackColor = System.Drawing.Color.Transparent
        Me.lblUpdateTyp.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblUpdateTyp.ForeColor = System.Drawing.Color.Black
        Me.lblUpdateTyp.Location = New System.Drawing.Point(269, 120)
        Me.lblUpdateTyp.Name = "lblUpdateTyp"
        Me.lblUpdateTyp.Size = New System.Drawing.Size(92, 13)
        Me.lblUpdateTyp.TabIndex = 123
        Me.lblUpdateTyp.Text = "Wichtiges Update"
        '
        'lblKurzbeschreibung
        '
        Me.lblKurzbeschreibung.AutoSize = True
        Me.lblKurzbeschreibung.BackColor = System.Drawing.Color.Transparent
        Me.lblKurzbeschreibung.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblKurzbeschreibung.ForeColor = System.Drawing.Color.Black
        Me.lblKurzbeschreibung.Location = New System.Drawing.Point(269, 146)
        Me.lblKurzbeschreibung.Name = "lblKurzbeschreibung"
        Me.lblKurzbeschreibung.Size = New System.Drawing.Size(72, 13)
        Me.lblKurzbeschreibung.TabIndex = 125
        Me.lblKurzbeschreibung.Text = "Beschreibung"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.BackColor = System.Drawing.Color.Transparent
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Black
        Me.Label7.Location = New System.Drawing.Point(143, 146)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(92, 13)
        Me.Label7.TabIndex = 124
        Me.Label7.Text = "Kurzbeschreibung"
        '
        'GridControl1
        '
        Me.GridControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GridControl1.EmbeddedNavigator.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GridControl1.Location = New System.Drawing.Point(16, 201)
        Me.GridControl1.MainView = Me.GridView1
        Me.GridControl1.Margin = New System.Windows.Forms.Padding(2, 2, 2, 2)
        Me.GridControl1.Name = "GridControl1"
        Me.GridControl1.Size = New System.Drawing.Size(586, 219)
        Me.GridControl1.TabIndex = 126
        Me.GridControl1.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.GridView1})
        '
        'GridView1
        '
        Me.GridView1.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1})
        Me.GridView1.DetailHeight = 227
        Me.GridView1.FixedLineWidth = 1
        Me.GridView1.GridControl = Me.GridControl1
        Me.GridView1.Name = "GridView1"
        Me.GridView1.OptionsBehavior.AllowAddRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.AllowDeleteRows = DevExpress.Utils.DefaultBoolean.[False]
        Me.GridView1.OptionsBehavior.Editable = False
        Me.GridView1.OptionsView.ShowGroupPanel = False
        Me.GridView1.OptionsView.ShowIndicator = False
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Beschreibung"
        Me.GridColumn1.FieldName = "beschreibung"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.OptionsColumn.ReadOnly = True
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.BackColor = System.Drawing.Color.Transparent
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Black
        Me.Label8.Location = New System.Drawing.Point(16, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(152, 13)
        Me.Label8.TabIndex = 127
        Me.Label8.Text = "Die wichtigsten Änderungen ..."
        '
        'fInstallSkipUpdateAPI
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(616, 469)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.GridControl1)
        Me.Controls.Add(Me.lblKurzbeschreibung)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.lblUpdateTyp)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.chkSkipThisVersion)
        Me.Controls.Add(Me.lblOnlineVersion)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnReleaseNotes)
        Me.Controls.Add(Me.lblCurrentVersion)
        Me.Controls.Add(Me.picMin)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.lblHeader)
        Me.Controls.Add(Me.btnAbort)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label70)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "fInstallSkipUpdateAPI"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Forderungsaufstellung - Update"
        CType(Me.picMin, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridControl1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.GridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label70 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents btnOK As Button
    Friend WithEvents btnCancel As Button
    Friend WithEvents OpenFileDialog1 As OpenFileDialog
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents lblHeader As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents picMin As PictureBox
    Friend WithEvents lblCurrentVersion As Label
    Friend WithEvents btnReleaseNotes As Button
    Friend WithEvents Label2 As Label
    Friend WithEvents lblOnlineVersion As LinkLabel
    Friend WithEvents chkSkipThisVersion As CheckBox
    Friend WithEvents btnAbort As Button
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Label4 As Label
    Friend WithEvents lblUpdateTyp As Label
    Friend WithEvents lblKurzbeschreibung As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents Label8 As Label
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
End Class
