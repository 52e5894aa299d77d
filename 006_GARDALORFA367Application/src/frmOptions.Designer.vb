<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOptions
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOptions))
        Me.TabPane1 = New DevExpress.XtraBars.Navigation.TabPane()
        Me.tnpDebug = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.btnSaveDebuggingSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.lblLogFile = New System.Windows.Forms.LinkLabel()
        Me.txtLogPath = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboLogLevel = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.tnpCache = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.lblCacheFile = New System.Windows.Forms.LinkLabel()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnSaveCache = New DevExpress.XtraEditors.SimpleButton()
        Me.tnpInfo = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.tnpFM = New DevExpress.XtraBars.Navigation.TabNavigationPage()
        Me.chkShowMieternummer = New System.Windows.Forms.CheckBox()
        Me.chkShowDebitor = New System.Windows.Forms.CheckBox()
        Me.chkShowVertragsnummer = New System.Windows.Forms.CheckBox()
        Me.chkShowObjekt = New System.Windows.Forms.CheckBox()
        Me.chkShowInSachen = New System.Windows.Forms.CheckBox()
        Me.btnFmSetVisibleNow = New DevExpress.XtraEditors.SimpleButton()
        Me.chkShowFileSize = New System.Windows.Forms.CheckBox()
        Me.btnSaveFMSettings = New DevExpress.XtraEditors.SimpleButton()
        Me.chkShowErrorMessage = New System.Windows.Forms.CheckBox()
        Me.chkShowFileLastWriteTime = New System.Windows.Forms.CheckBox()
        Me.chkShowFullPath = New System.Windows.Forms.CheckBox()
        Me.chkShowAktualisierung = New System.Windows.Forms.CheckBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer()
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPane1.SuspendLayout()
        Me.tnpDebug.SuspendLayout()
        Me.tnpCache.SuspendLayout()
        Me.tnpInfo.SuspendLayout()
        Me.tnpFM.SuspendLayout()
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabPane1
        '
        Me.TabPane1.Controls.Add(Me.tnpDebug)
        Me.TabPane1.Controls.Add(Me.tnpCache)
        Me.TabPane1.Controls.Add(Me.tnpInfo)
        Me.TabPane1.Controls.Add(Me.tnpFM)
        Me.TabPane1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabPane1.Location = New System.Drawing.Point(0, 0)
        Me.TabPane1.Name = "TabPane1"
        Me.TabPane1.Pages.AddRange(New DevExpress.XtraBars.Navigation.NavigationPageBase() {Me.tnpInfo, Me.tnpDebug, Me.tnpCache, Me.tnpFM})
        Me.TabPane1.RegularSize = New System.Drawing.Size(704, 176)
        Me.TabPane1.SelectedPage = Me.tnpDebug
        Me.TabPane1.Size = New System.Drawing.Size(704, 176)
        Me.TabPane1.TabIndex = 1
        Me.TabPane1.Text = "Debug"
        '
        'tnpDebug
        '
        Me.tnpDebug.Caption = "Debugging"
        Me.tnpDebug.Controls.Add(Me.btnSaveDebuggingSettings)
        Me.tnpDebug.Controls.Add(Me.lblLogFile)
        Me.tnpDebug.Controls.Add(Me.txtLogPath)
        Me.tnpDebug.Controls.Add(Me.Label2)
        Me.tnpDebug.Controls.Add(Me.cboLogLevel)
        Me.tnpDebug.Controls.Add(Me.Label1)
        Me.tnpDebug.Name = "tnpDebug"
        Me.tnpDebug.Size = New System.Drawing.Size(704, 143)
        '
        'btnSaveDebuggingSettings
        '
        Me.btnSaveDebuggingSettings.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveDebuggingSettings.Appearance.Options.UseForeColor = True
        Me.btnSaveDebuggingSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSaveDebuggingSettings.ImageOptions.Image = CType(resources.GetObject("btnSaveDebuggingSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveDebuggingSettings.Location = New System.Drawing.Point(546, 109)
        Me.btnSaveDebuggingSettings.Name = "btnSaveDebuggingSettings"
        Me.btnSaveDebuggingSettings.Size = New System.Drawing.Size(149, 28)
        Me.btnSaveDebuggingSettings.TabIndex = 48
        Me.btnSaveDebuggingSettings.Text = "Einstellung Speichern"
        Me.btnSaveDebuggingSettings.ToolTipTitle = "Cache Speichern"
        Me.btnSaveDebuggingSettings.Visible = False
        '
        'lblLogFile
        '
        Me.lblLogFile.AutoSize = True
        Me.lblLogFile.Location = New System.Drawing.Point(126, 61)
        Me.lblLogFile.Name = "lblLogFile"
        Me.lblLogFile.Size = New System.Drawing.Size(59, 13)
        Me.lblLogFile.TabIndex = 6
        Me.lblLogFile.TabStop = True
        Me.lblLogFile.Text = "LinkLabel1"
        '
        'txtLogPath
        '
        Me.txtLogPath.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLogPath.Location = New System.Drawing.Point(126, 83)
        Me.txtLogPath.Name = "txtLogPath"
        Me.txtLogPath.ReadOnly = True
        Me.txtLogPath.Size = New System.Drawing.Size(569, 20)
        Me.txtLogPath.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 61)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(56, 13)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Log-Datei:"
        '
        'cboLogLevel
        '
        Me.cboLogLevel.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLogLevel.FormattingEnabled = True
        Me.cboLogLevel.Location = New System.Drawing.Point(126, 31)
        Me.cboLogLevel.Name = "cboLogLevel"
        Me.cboLogLevel.Size = New System.Drawing.Size(188, 21)
        Me.cboLogLevel.TabIndex = 1
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 31)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Log Level"
        '
        'tnpCache
        '
        Me.tnpCache.Caption = "Cache"
        Me.tnpCache.Controls.Add(Me.lblCacheFile)
        Me.tnpCache.Controls.Add(Me.Label3)
        Me.tnpCache.Controls.Add(Me.btnSaveCache)
        Me.tnpCache.Name = "tnpCache"
        Me.tnpCache.Size = New System.Drawing.Size(704, 143)
        '
        'lblCacheFile
        '
        Me.lblCacheFile.AutoSize = True
        Me.lblCacheFile.Location = New System.Drawing.Point(12, 60)
        Me.lblCacheFile.Name = "lblCacheFile"
        Me.lblCacheFile.Size = New System.Drawing.Size(59, 13)
        Me.lblCacheFile.TabIndex = 48
        Me.lblCacheFile.TabStop = True
        Me.lblCacheFile.Text = "LinkLabel1"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 31)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 13)
        Me.Label3.TabIndex = 47
        Me.Label3.Text = "Cache-Datei:"
        '
        'btnSaveCache
        '
        Me.btnSaveCache.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveCache.Appearance.Options.UseForeColor = True
        Me.btnSaveCache.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSaveCache.ImageOptions.Image = CType(resources.GetObject("btnSaveCache.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveCache.Location = New System.Drawing.Point(12, 99)
        Me.btnSaveCache.Name = "btnSaveCache"
        Me.btnSaveCache.Size = New System.Drawing.Size(149, 28)
        Me.btnSaveCache.TabIndex = 46
        Me.btnSaveCache.Text = "Cache Speichern"
        Me.btnSaveCache.ToolTipTitle = "Cache Speichern"
        '
        'tnpInfo
        '
        Me.tnpInfo.Caption = "Info"
        Me.tnpInfo.Controls.Add(Me.Label4)
        Me.tnpInfo.Name = "tnpInfo"
        Me.tnpInfo.Size = New System.Drawing.Size(704, 143)
        '
        'Label4
        '
        Me.Label4.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Label4.Location = New System.Drawing.Point(0, 0)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(704, 143)
        Me.Label4.TabIndex = 0
        Me.Label4.Text = resources.GetString("Label4.Text")
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'tnpFM
        '
        Me.tnpFM.Caption = "Forderungsmanager"
        Me.tnpFM.Controls.Add(Me.chkShowMieternummer)
        Me.tnpFM.Controls.Add(Me.chkShowDebitor)
        Me.tnpFM.Controls.Add(Me.chkShowVertragsnummer)
        Me.tnpFM.Controls.Add(Me.chkShowObjekt)
        Me.tnpFM.Controls.Add(Me.chkShowInSachen)
        Me.tnpFM.Controls.Add(Me.btnFmSetVisibleNow)
        Me.tnpFM.Controls.Add(Me.chkShowFileSize)
        Me.tnpFM.Controls.Add(Me.btnSaveFMSettings)
        Me.tnpFM.Controls.Add(Me.chkShowErrorMessage)
        Me.tnpFM.Controls.Add(Me.chkShowFileLastWriteTime)
        Me.tnpFM.Controls.Add(Me.chkShowFullPath)
        Me.tnpFM.Controls.Add(Me.chkShowAktualisierung)
        Me.tnpFM.Controls.Add(Me.Label5)
        Me.tnpFM.Name = "tnpFM"
        Me.tnpFM.Size = New System.Drawing.Size(704, 143)
        '
        'chkShowMieternummer
        '
        Me.chkShowMieternummer.AutoSize = True
        Me.chkShowMieternummer.Location = New System.Drawing.Point(400, 82)
        Me.chkShowMieternummer.Name = "chkShowMieternummer"
        Me.chkShowMieternummer.Size = New System.Drawing.Size(92, 17)
        Me.chkShowMieternummer.TabIndex = 54
        Me.chkShowMieternummer.Text = "Mieternummer"
        Me.chkShowMieternummer.UseVisualStyleBackColor = True
        '
        'chkShowDebitor
        '
        Me.chkShowDebitor.AutoSize = True
        Me.chkShowDebitor.Location = New System.Drawing.Point(400, 59)
        Me.chkShowDebitor.Name = "chkShowDebitor"
        Me.chkShowDebitor.Size = New System.Drawing.Size(60, 17)
        Me.chkShowDebitor.TabIndex = 53
        Me.chkShowDebitor.Text = "Debitor"
        Me.chkShowDebitor.UseVisualStyleBackColor = True
        '
        'chkShowVertragsnummer
        '
        Me.chkShowVertragsnummer.AutoSize = True
        Me.chkShowVertragsnummer.Location = New System.Drawing.Point(280, 105)
        Me.chkShowVertragsnummer.Name = "chkShowVertragsnummer"
        Me.chkShowVertragsnummer.Size = New System.Drawing.Size(102, 17)
        Me.chkShowVertragsnummer.TabIndex = 52
        Me.chkShowVertragsnummer.Text = "Vertragsnummer"
        Me.chkShowVertragsnummer.UseVisualStyleBackColor = True
        '
        'chkShowObjekt
        '
        Me.chkShowObjekt.AutoSize = True
        Me.chkShowObjekt.Location = New System.Drawing.Point(280, 82)
        Me.chkShowObjekt.Name = "chkShowObjekt"
        Me.chkShowObjekt.Size = New System.Drawing.Size(57, 17)
        Me.chkShowObjekt.TabIndex = 51
        Me.chkShowObjekt.Text = "Objekt"
        Me.chkShowObjekt.UseVisualStyleBackColor = True
        '
        'chkShowInSachen
        '
        Me.chkShowInSachen.AutoSize = True
        Me.chkShowInSachen.Location = New System.Drawing.Point(280, 59)
        Me.chkShowInSachen.Name = "chkShowInSachen"
        Me.chkShowInSachen.Size = New System.Drawing.Size(75, 17)
        Me.chkShowInSachen.TabIndex = 50
        Me.chkShowInSachen.Text = "In Sachen"
        Me.chkShowInSachen.UseVisualStyleBackColor = True
        '
        'btnFmSetVisibleNow
        '
        Me.btnFmSetVisibleNow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFmSetVisibleNow.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnFmSetVisibleNow.Appearance.Options.UseForeColor = True
        Me.btnFmSetVisibleNow.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnFmSetVisibleNow.ImageOptions.Image = CType(resources.GetObject("btnFmSetVisibleNow.ImageOptions.Image"), System.Drawing.Image)
        Me.btnFmSetVisibleNow.Location = New System.Drawing.Point(463, 14)
        Me.btnFmSetVisibleNow.Name = "btnFmSetVisibleNow"
        Me.btnFmSetVisibleNow.Size = New System.Drawing.Size(238, 28)
        Me.btnFmSetVisibleNow.TabIndex = 49
        Me.btnFmSetVisibleNow.Text = "Einstellungen sichtbar machen"
        Me.btnFmSetVisibleNow.ToolTipTitle = "Cache Speichern"
        '
        'chkShowFileSize
        '
        Me.chkShowFileSize.AutoSize = True
        Me.chkShowFileSize.Location = New System.Drawing.Point(152, 105)
        Me.chkShowFileSize.Name = "chkShowFileSize"
        Me.chkShowFileSize.Size = New System.Drawing.Size(62, 17)
        Me.chkShowFileSize.TabIndex = 48
        Me.chkShowFileSize.Text = "FileSize"
        Me.chkShowFileSize.UseVisualStyleBackColor = True
        '
        'btnSaveFMSettings
        '
        Me.btnSaveFMSettings.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveFMSettings.Appearance.ForeColor = System.Drawing.Color.Navy
        Me.btnSaveFMSettings.Appearance.Options.UseForeColor = True
        Me.btnSaveFMSettings.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        Me.btnSaveFMSettings.ImageOptions.Image = CType(resources.GetObject("btnSaveFMSettings.ImageOptions.Image"), System.Drawing.Image)
        Me.btnSaveFMSettings.Location = New System.Drawing.Point(552, 101)
        Me.btnSaveFMSettings.Name = "btnSaveFMSettings"
        Me.btnSaveFMSettings.Size = New System.Drawing.Size(149, 28)
        Me.btnSaveFMSettings.TabIndex = 47
        Me.btnSaveFMSettings.Text = "Einstellung Speichern"
        Me.btnSaveFMSettings.ToolTipTitle = "Cache Speichern"
        '
        'chkShowErrorMessage
        '
        Me.chkShowErrorMessage.AutoSize = True
        Me.chkShowErrorMessage.Location = New System.Drawing.Point(25, 82)
        Me.chkShowErrorMessage.Name = "chkShowErrorMessage"
        Me.chkShowErrorMessage.Size = New System.Drawing.Size(91, 17)
        Me.chkShowErrorMessage.TabIndex = 4
        Me.chkShowErrorMessage.Text = "ErrorMessage"
        Me.chkShowErrorMessage.UseVisualStyleBackColor = True
        '
        'chkShowFileLastWriteTime
        '
        Me.chkShowFileLastWriteTime.AutoSize = True
        Me.chkShowFileLastWriteTime.Location = New System.Drawing.Point(152, 82)
        Me.chkShowFileLastWriteTime.Name = "chkShowFileLastWriteTime"
        Me.chkShowFileLastWriteTime.Size = New System.Drawing.Size(110, 17)
        Me.chkShowFileLastWriteTime.TabIndex = 3
        Me.chkShowFileLastWriteTime.Text = "FileLastWriteTime"
        Me.chkShowFileLastWriteTime.UseVisualStyleBackColor = True
        '
        'chkShowFullPath
        '
        Me.chkShowFullPath.AutoSize = True
        Me.chkShowFullPath.Location = New System.Drawing.Point(152, 59)
        Me.chkShowFullPath.Name = "chkShowFullPath"
        Me.chkShowFullPath.Size = New System.Drawing.Size(64, 17)
        Me.chkShowFullPath.TabIndex = 2
        Me.chkShowFullPath.Text = "FullPath"
        Me.chkShowFullPath.UseVisualStyleBackColor = True
        '
        'chkShowAktualisierung
        '
        Me.chkShowAktualisierung.AutoSize = True
        Me.chkShowAktualisierung.Location = New System.Drawing.Point(25, 59)
        Me.chkShowAktualisierung.Name = "chkShowAktualisierung"
        Me.chkShowAktualisierung.Size = New System.Drawing.Size(92, 17)
        Me.chkShowAktualisierung.TabIndex = 1
        Me.chkShowAktualisierung.Text = "Aktualisierung"
        Me.chkShowAktualisierung.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(258, 13)
        Me.Label5.TabIndex = 0
        Me.Label5.Text = "Anzeige ausgewählter technischer Spalten beim Start"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.Location = New System.Drawing.Point(620, 18)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 5
        Me.btnCancel.Text = "Schließen"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.FixedPanel = System.Windows.Forms.FixedPanel.Panel2
        Me.SplitContainer1.IsSplitterFixed = True
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TabPane1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.btnCancel)
        Me.SplitContainer1.Size = New System.Drawing.Size(704, 233)
        Me.SplitContainer1.SplitterDistance = 176
        Me.SplitContainer1.TabIndex = 7
        '
        'frmOptions
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(213, Byte), Integer), CType(CType(253, Byte), Integer), CType(CType(213, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(704, 233)
        Me.Controls.Add(Me.SplitContainer1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "frmOptions"
        Me.Text = "Technische Optionen"
        CType(Me.TabPane1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPane1.ResumeLayout(False)
        Me.tnpDebug.ResumeLayout(False)
        Me.tnpDebug.PerformLayout()
        Me.tnpCache.ResumeLayout(False)
        Me.tnpCache.PerformLayout()
        Me.tnpInfo.ResumeLayout(False)
        Me.tnpFM.ResumeLayout(False)
        Me.tnpFM.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        CType(Me.SplitContainer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabPane1 As DevExpress.XtraBars.Navigation.TabPane
    Friend WithEvents tnpDebug As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtLogPath As TextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents cboLogLevel As ComboBox
    Friend WithEvents Label1 As Label
    Friend WithEvents lblLogFile As LinkLabel
    Friend WithEvents tnpCache As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents lblCacheFile As LinkLabel
    Friend WithEvents Label3 As Label
    Friend WithEvents btnSaveCache As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SplitContainer1 As SplitContainer
    Friend WithEvents tnpInfo As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents Label4 As Label
    Friend WithEvents tnpFM As DevExpress.XtraBars.Navigation.TabNavigationPage
    Friend WithEvents btnSaveFMSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkShowErrorMessage As CheckBox
    Friend WithEvents chkShowFileLastWriteTime As CheckBox
    Friend WithEvents chkShowFullPath As CheckBox
    Friend WithEvents chkShowAktualisierung As CheckBox
    Friend WithEvents Label5 As Label
    Friend WithEvents btnSaveDebuggingSettings As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkShowFileSize As CheckBox
    Friend WithEvents btnFmSetVisibleNow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents chkShowVertragsnummer As CheckBox
    Friend WithEvents chkShowObjekt As CheckBox
    Friend WithEvents chkShowInSachen As CheckBox
    Friend WithEvents chkShowMieternummer As CheckBox
    Friend WithEvents chkShowDebitor As CheckBox
    Private pnlPastColor As Panel
    Private pnlCurrentColor As Panel
    Private pnlFutureColor As Panel
End Class
