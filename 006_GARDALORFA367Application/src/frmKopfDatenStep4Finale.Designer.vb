<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKopfDatenStep4Finale
    Inherits GARDALOR.FA367.Application.frmWizard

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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmKopfDatenStep4Finale))
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.txtRegister = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtInSachen = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtMieterNummer = New System.Windows.Forms.TextBox()
        Me.lblMieterNummer = New System.Windows.Forms.Label()
        Me.txtVaNr = New System.Windows.Forms.TextBox()
        Me.lblVANr = New System.Windows.Forms.Label()
        Me.txtFENVODORNr = New System.Windows.Forms.TextBox()
        Me.lblFenvodorNr = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.txtRegister)
        Me.GroupBox3.Controls.Add(Me.Label6)
        Me.GroupBox3.Controls.Add(Me.txtInSachen)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Controls.Add(Me.txtMieterNummer)
        Me.GroupBox3.Controls.Add(Me.lblMieterNummer)
        Me.GroupBox3.Controls.Add(Me.txtVaNr)
        Me.GroupBox3.Controls.Add(Me.lblVANr)
        Me.GroupBox3.Controls.Add(Me.txtFENVODORNr)
        Me.GroupBox3.Controls.Add(Me.lblFenvodorNr)
        Me.GroupBox3.Controls.Add(Me.Label1)
        Me.GroupBox3.Controls.Add(Me.Label7)
        Me.GroupBox3.Location = New System.Drawing.Point(2, 2)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(440, 180)
        Me.GroupBox3.TabIndex = 1
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Akten-Daten"
        '
        'txtRegister
        '
        Me.txtRegister.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtRegister.Location = New System.Drawing.Point(141, 71)
        Me.txtRegister.Name = "txtRegister"
        Me.txtRegister.Size = New System.Drawing.Size(253, 20)
        Me.txtRegister.TabIndex = 7
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(13, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(24, 13)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "&AZ:"
        '
        'txtInSachen
        '
        Me.txtInSachen.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtInSachen.Location = New System.Drawing.Point(141, 46)
        Me.txtInSachen.Name = "txtInSachen"
        Me.txtInSachen.Size = New System.Drawing.Size(253, 20)
        Me.txtInSachen.TabIndex = 5
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 50)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "&In Sachen"
        '
        'txtMieterNummer
        '
        Me.txtMieterNummer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtMieterNummer.Location = New System.Drawing.Point(141, 144)
        Me.txtMieterNummer.Name = "txtMieterNummer"
        Me.txtMieterNummer.Size = New System.Drawing.Size(131, 20)
        Me.txtMieterNummer.TabIndex = 13
        Me.txtMieterNummer.Visible = False
        '
        'lblMieterNummer
        '
        Me.lblMieterNummer.AutoSize = True
        Me.lblMieterNummer.Location = New System.Drawing.Point(12, 148)
        Me.lblMieterNummer.Name = "lblMieterNummer"
        Me.lblMieterNummer.Size = New System.Drawing.Size(56, 13)
        Me.lblMieterNummer.TabIndex = 12
        Me.lblMieterNummer.Text = "&Mieter-Nr.:"
        Me.lblMieterNummer.Visible = False
        '
        'txtVaNr
        '
        Me.txtVaNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtVaNr.Location = New System.Drawing.Point(141, 120)
        Me.txtVaNr.Name = "txtVaNr"
        Me.txtVaNr.Size = New System.Drawing.Size(131, 20)
        Me.txtVaNr.TabIndex = 11
        Me.ToolTip1.SetToolTip(Me.txtVaNr, "Optional: Auch diesen Wert brauchen wir aktuelll nur für den Zahlungsimport. Gebe" &
        "n Sie hier eine Vertragsnummer ein, wenn es sich bei der Forderungsaufstellung n" &
        "ur um diesen Vertrag handelt. ")
        '
        'lblVANr
        '
        Me.lblVANr.AutoSize = True
        Me.lblVANr.Location = New System.Drawing.Point(12, 124)
        Me.lblVANr.Name = "lblVANr"
        Me.lblVANr.Size = New System.Drawing.Size(80, 13)
        Me.lblVANr.TabIndex = 10
        Me.lblVANr.Text = "&Vetragsnummer"
        '
        'txtFENVODORNr
        '
        Me.txtFENVODORNr.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.txtFENVODORNr.Location = New System.Drawing.Point(141, 96)
        Me.txtFENVODORNr.Name = "txtFENVODORNr"
        Me.txtFENVODORNr.Size = New System.Drawing.Size(253, 20)
        Me.txtFENVODORNr.TabIndex = 9
        Me.ToolTip1.SetToolTip(Me.txtFENVODORNr, resources.GetString("txtFENVODORNr.ToolTip"))
        '
        'lblFenvodorNr
        '
        Me.lblFenvodorNr.AutoSize = True
        Me.lblFenvodorNr.Location = New System.Drawing.Point(12, 100)
        Me.lblFenvodorNr.Name = "lblFenvodorNr"
        Me.lblFenvodorNr.Size = New System.Drawing.Size(117, 13)
        Me.lblFenvodorNr.TabIndex = 8
        Me.lblFenvodorNr.Text = "&Objekt (z.B. Mietobjekt)"
        Me.ToolTip1.SetToolTip(Me.lblFenvodorNr, resources.GetString("lblFenvodorNr.ToolTip"))
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(106, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(27, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = ".../.."
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(12, 20)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(86, 13)
        Me.Label7.TabIndex = 2
        Me.Label7.Text = "Prozess-Register"
        '
        'ToolTip1
        '
        Me.ToolTip1.IsBalloon = True
        '
        'frmKopfDatenStep4Finale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(448, 233)
        Me.Controls.Add(Me.GroupBox3)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Margin = New System.Windows.Forms.Padding(4, 5, 4, 5)
        Me.Name = "frmKopfDatenStep4Finale"
        Me.Text = "frmKopfDatenStep3FenvodorDaten"
        Me.Controls.SetChildIndex(Me.GroupBox3, 0)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox3 As GroupBox
    Friend WithEvents txtMieterNummer As TextBox
    Friend WithEvents lblMieterNummer As Label
    Friend WithEvents txtVaNr As TextBox
    Friend WithEvents lblVANr As Label
    Friend WithEvents txtFENVODORNr As TextBox
    Friend WithEvents lblFenvodorNr As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label7 As Label
    Friend WithEvents txtInSachen As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents txtRegister As TextBox
    Friend WithEvents Label6 As Label
    Friend WithEvents ToolTip1 As ToolTip
End Class
