<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmFaConfig247
    Inherits System.Windows.Forms.Form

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
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblFileName = New System.Windows.Forms.Label()
        Me.btnOpenNotepad = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtStandardDokverzeichnis = New System.Windows.Forms.TextBox()
        Me.txtZentralesDokVerzeichnis = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.txtIndividuellesDokverzeichnis = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.PictureBox2 = New System.Windows.Forms.PictureBox()
        Me.PictureBox3 = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(74, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(343, 13)
        Me.Label2.TabIndex = 22
        Me.Label2.Text = "Bitte nehmen Sie die Einstellungen in einem Texteditor vor in der Datei: "
        '
        'lblFileName
        '
        Me.lblFileName.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFileName.Location = New System.Drawing.Point(12, 42)
        Me.lblFileName.Name = "lblFileName"
        Me.lblFileName.Size = New System.Drawing.Size(505, 23)
        Me.lblFileName.TabIndex = 23
        Me.lblFileName.Text = "FaConfig.247"
        '
        'btnOpenNotepad
        '
        Me.btnOpenNotepad.Location = New System.Drawing.Point(192, 72)
        Me.btnOpenNotepad.Name = "btnOpenNotepad"
        Me.btnOpenNotepad.Size = New System.Drawing.Size(144, 31)
        Me.btnOpenNotepad.TabIndex = 24
        Me.btnOpenNotepad.Text = "Mit Notepad ö&ffnen"
        Me.btnOpenNotepad.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(29, 181)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(168, 13)
        Me.Label8.TabIndex = 30
        Me.Label8.Text = "&Zentrales Dokumentenverzeichnis"
        '
        'Label7
        '
        Me.Label7.ForeColor = System.Drawing.Color.Red
        Me.Label7.Location = New System.Drawing.Point(61, 218)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(366, 15)
        Me.Label7.TabIndex = 29
        Me.Label7.Text = "Verzeichnis ist nicht vorhanden!"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label7.Visible = False
        '
        'txtStandardDokverzeichnis
        '
        Me.txtStandardDokverzeichnis.Location = New System.Drawing.Point(60, 302)
        Me.txtStandardDokverzeichnis.Name = "txtStandardDokverzeichnis"
        Me.txtStandardDokverzeichnis.ReadOnly = True
        Me.txtStandardDokverzeichnis.Size = New System.Drawing.Size(367, 20)
        Me.txtStandardDokverzeichnis.TabIndex = 27
        '
        'txtZentralesDokVerzeichnis
        '
        Me.txtZentralesDokVerzeichnis.Location = New System.Drawing.Point(62, 197)
        Me.txtZentralesDokVerzeichnis.Name = "txtZentralesDokVerzeichnis"
        Me.txtZentralesDokVerzeichnis.ReadOnly = True
        Me.txtZentralesDokVerzeichnis.Size = New System.Drawing.Size(367, 20)
        Me.txtZentralesDokVerzeichnis.TabIndex = 25
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(29, 282)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(167, 13)
        Me.Label3.TabIndex = 31
        Me.Label3.Text = "Standard-Dokumentenverzeichnis"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(29, 233)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(165, 13)
        Me.Label4.TabIndex = 32
        Me.Label4.Text = "&Individuelle Einstellung (Benutzer)"
        '
        'txtIndividuellesDokverzeichnis
        '
        Me.txtIndividuellesDokverzeichnis.Location = New System.Drawing.Point(63, 249)
        Me.txtIndividuellesDokverzeichnis.Name = "txtIndividuellesDokverzeichnis"
        Me.txtIndividuellesDokverzeichnis.ReadOnly = True
        Me.txtIndividuellesDokverzeichnis.Size = New System.Drawing.Size(367, 20)
        Me.txtIndividuellesDokverzeichnis.TabIndex = 33
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(14, 135)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(505, 36)
        Me.Label5.TabIndex = 34
        Me.Label5.Text = "Das Programm sucht in folgender Reihenfolge nach dem Dokumentenverzeichnis. Ist ei" & _
    "n Verzeichnis nicht vorhanden, wird das jeweils nächste verwendet."
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.Rot24x24Klein
        Me.PictureBox1.InitialImage = Nothing
        Me.PictureBox1.Location = New System.Drawing.Point(435, 197)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 35
        Me.PictureBox1.TabStop = False
        '
        'PictureBox2
        '
        Me.PictureBox2.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.FolderDelete24
        Me.PictureBox2.Location = New System.Drawing.Point(435, 249)
        Me.PictureBox2.Name = "PictureBox2"
        Me.PictureBox2.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox2.TabIndex = 36
        Me.PictureBox2.TabStop = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Image = Global.GARDALOR.FA367.Application.My.Resources.Resources.OK
        Me.PictureBox3.Location = New System.Drawing.Point(435, 302)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(24, 24)
        Me.PictureBox3.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.PictureBox3.TabIndex = 37
        Me.PictureBox3.TabStop = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 110)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(142, 13)
        Me.Label1.TabIndex = 38
        Me.Label1.Text = "Dokumentenverzeichnis"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(192, 332)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(144, 31)
        Me.btnCancel.TabIndex = 39
        Me.btnCancel.Text = "Sch&ließen"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'frmFaConfig247
        '
        Me.AcceptButton = Me.btnOpenNotepad
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(529, 372)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PictureBox3)
        Me.Controls.Add(Me.PictureBox2)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtIndividuellesDokverzeichnis)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtStandardDokverzeichnis)
        Me.Controls.Add(Me.txtZentralesDokVerzeichnis)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.lblFileName)
        Me.Controls.Add(Me.btnOpenNotepad)
        Me.Name = "frmFaConfig247"
        Me.Text = "Programm-Konfiguration"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label2 As Label
    Friend WithEvents lblFileName As Label
    Friend WithEvents btnOpenNotepad As Button
    Friend WithEvents Label8 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtStandardDokverzeichnis As TextBox
    Friend WithEvents txtZentralesDokVerzeichnis As TextBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
    Friend WithEvents txtIndividuellesDokverzeichnis As TextBox
    Friend WithEvents Label5 As Label
    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents PictureBox2 As PictureBox
    Friend WithEvents PictureBox3 As PictureBox
    Friend WithEvents Label1 As Label
    Friend WithEvents btnCancel As Button
End Class
