''' <summary>
''' Loads the logging, cache, file-list column and colour options into this dialog and writes them
''' back to the stored settings. The Load handler fills each tab in its own Try block, so one
''' failing source leaves the other tabs usable. It then builds the payment-plan tab in code, with
''' three colour rows whose swatch panels the colour pickers and the save button read later. Nothing
''' is stored until one of the save buttons is pressed; the checkbox and colour values are written
''' through Toolbox.SettingsHelper.SafeSave.
''' </summary>
Public Class frmOptions
    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Try
            txtLogPath.Text = Toolbox.GlobalConfig.LogFilePath
            ' The path is shown only through the link label below, which opens the file when
            ' clicked; the text box keeps the value but stays hidden.
            txtLogPath.Visible = False
            lblLogFile.Text = Toolbox.GlobalConfig.LogFilePath
        Catch ex As Exception
        End Try
        Try
            Dim _pnp As UcPanelNewPremium = frmMain.PanelNewPremium
            ' When the panel or its cache is missing, the cache and file-list tabs are removed,
            ' because their buttons call into frmMain.PanelNewPremium.
            If _pnp IsNot Nothing AndAlso _pnp.Cache IsNot Nothing Then
                lblCacheFile.Text = _pnp.Cache.CurrentCacheFileName
            Else
                TabPane1.Pages.Remove(tnpCache)
                TabPane1.Pages.Remove(tnpFM)
            End If
        Catch ex As Exception
            ' Reading the panel or its cache can throw, so the same two tabs are dropped here as
            ' in the missing case.
            TabPane1.Pages.Remove(tnpCache)
            TabPane1.Pages.Remove(tnpFM)
        End Try
        Try
            ' The item order must match the numeric values of Toolbox.GlobalConfig.LogLevelEnum,
            ' because the index is used directly as the level in both directions, from 0 for no
            ' log to 4 for verbose debug.
            Dim _loglevels As ComboBox.ObjectCollection = cboLogLevel.Items
            _loglevels.Clear()
            _loglevels.Add("<Kein Log>")
            _loglevels.Add("Nur Fehler")
            _loglevels.Add("+ Warnungen")
            _loglevels.Add("+ Debug Infos")
            _loglevels.Add("+ Ausführliche Debug Infos")
            ' A stored level outside 0 to 4 throws on assignment; the exception is swallowed, so
            ' the combo keeps no selection and its index stays -1.
            Try : cboLogLevel.SelectedIndex = Toolbox.GlobalConfig.LogLevel : Catch ex As Exception : End Try
        Catch ex As Exception
        End Try
        Try
            ' Each checkbox mirrors the setting of the same name; SaveFMSettings writes the same
            ' ten keys back.
            chkShowAktualisierung.Checked = My.Settings.FM_Show_Aktualisierung
            chkShowFullPath.Checked = My.Settings.FM_Show_FullPath
            chkShowFileLastWriteTime.Checked = My.Settings.FM_Show_FileLastWriteTime
            chkShowFileSize.Checked = My.Settings.FM_Show_FileSize
            chkShowErrorMessage.Checked = My.Settings.FM_Show_ErrorMessage
            chkShowInSachen.Checked = My.Settings.FM_Show_InSachen
            chkShowObjekt.Checked = My.Settings.FM_Show_Objekt
            chkShowVertragsnummer.Checked = My.Settings.FM_Show_Vertragsnummer
            chkShowDebitor.Checked = My.Settings.FM_Show_Debitor
            chkShowMieternummer.Checked = My.Settings.FM_Show_Mieternummer
        Catch ex As Exception
        End Try
        ' Neuer Tab für Ratenzahlungsplan
        Try
            ' The payment-plan tab is built last, so a failure while building it cannot stop the
            ' other tabs from loading.
            InitRatenzahlungsplanTab()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Copies all ten column checkboxes into My.Settings and persists them in one call, so
    ''' unchecked boxes are stored as False and not skipped.
    ''' </summary>
    Private Sub SaveFMSettings()
        My.Settings.FM_Show_Aktualisierung = chkShowAktualisierung.Checked
        My.Settings.FM_Show_FullPath = chkShowFullPath.Checked
        My.Settings.FM_Show_FileLastWriteTime = chkShowFileLastWriteTime.Checked
        My.Settings.FM_Show_FileSize = chkShowFileSize.Checked
        My.Settings.FM_Show_ErrorMessage = chkShowErrorMessage.Checked
        My.Settings.FM_Show_InSachen = chkShowInSachen.Checked
        My.Settings.FM_Show_Objekt = chkShowObjekt.Checked
        My.Settings.FM_Show_Vertragsnummer = chkShowVertragsnummer.Checked
        My.Settings.FM_Show_Mieternummer = chkShowMieternummer.Checked
        My.Settings.FM_Show_Debitor = chkShowDebitor.Checked
        Toolbox.SettingsHelper.SafeSave(My.Settings)
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs)
        ' Converts the selected combo index straight into the enum, relying on the item order set
        ' in Load; an index of -1 would become a value with no matching item.
        My.Application.LogLevel = CType(cboLogLevel.SelectedIndex, Toolbox.GlobalConfig.LogLevelEnum)
        Close()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Close()
    End Sub

    Private Sub lblLogFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblLogFile.LinkClicked
        ' Hands the displayed log path to Process.Start, so the label text must remain the full
        ' file path.
        Process.Start(lblLogFile.Text)
    End Sub

    Private Sub lblCacheFile_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblCacheFile.LinkClicked
        Process.Start(lblCacheFile.Text)
    End Sub

    Private Sub btnSaveCache_Click(sender As Object, e As EventArgs) Handles btnSaveCache.Click
        ' Calls the main panel directly; this button only makes sense while the cache tab exists,
        ' which Load guarantees by removing it otherwise.
        frmMain.PanelNewPremium.SaveCache()
    End Sub
    Private Sub btnSaveFMSettings_Click(sender As Object, e As EventArgs) Handles btnSaveFMSettings.Click
        SaveFMSettings()
    End Sub

    Private Sub btnFmSetVisibleNow_Click(sender As Object, e As EventArgs) Handles btnFmSetVisibleNow.Click
        ' The columns are made visible on the panel right away, and the panel is refreshed so the
        ' change shows without saving anything.
        frmMain.PanelNewPremium.SetColumnsVisible(True)
        frmMain.PanelNewPremium.Refresh()
    End Sub

    Private Sub btnSaveDebuggingSettings_Click(sender As Object, e As EventArgs) Handles btnSaveDebuggingSettings.Click

    End Sub

    ''' <summary>
    ''' The page is built in code, not in the designer; it fills the pnlPastColor, pnlCurrentColor
    ''' and pnlFutureColor fields through the ByRef parameter of ErstelleFarbZeile.
    ''' </summary>
    Private Sub InitRatenzahlungsplanTab()
        Dim tpRatenzahlungsplan As New DevExpress.XtraBars.Navigation.TabNavigationPage()
        tpRatenzahlungsplan.Caption = "Ratenzahlungsplan"
        tpRatenzahlungsplan.Name = "tnpRatenzahlungsplan"

        Dim lblGroupTitle As New Label()
        lblGroupTitle.Text = "Schriftfarben im Ratenzahlungsplan"
        lblGroupTitle.Font = New System.Drawing.Font(lblGroupTitle.Font, FontStyle.Bold)
        lblGroupTitle.AutoSize = True
        lblGroupTitle.Location = New System.Drawing.Point(12, 10)
        tpRatenzahlungsplan.Controls.Add(lblGroupTitle)

        ' Erste Zeile: Vergangene Einträge
        ErstelleFarbZeile(tpRatenzahlungsplan, 38, "Vergangene Einträge:", My.Settings.Ratenzahlungsplan_PastEntriesColor, pnlPastColor, AddressOf btnPastColor_Click)

        ' Zweite Zeile: Heutige Einträge
        ErstelleFarbZeile(tpRatenzahlungsplan, 68, "Heutige Einträge:", My.Settings.Ratenzahlungsplan_CurrentEntriesColor, pnlCurrentColor, AddressOf btnCurrentColor_Click)

        ' Dritte Zeile: Zukünftige Einträge
        ErstelleFarbZeile(tpRatenzahlungsplan, 98, "Zukünftige Einträge:", My.Settings.Ratenzahlungsplan_FutureEntriesColor, pnlFutureColor, AddressOf btnFutureColor_Click)

        ' Button speichern
        Dim btnSave As New DevExpress.XtraEditors.SimpleButton()
        btnSave.Text = "Einstellung Speichern"
        btnSave.Appearance.ForeColor = Color.Navy
        btnSave.Appearance.Options.UseForeColor = True
        btnSave.ButtonStyle = DevExpress.XtraEditors.Controls.BorderStyles.HotFlat
        btnSave.Size = New System.Drawing.Size(149, 28)
        btnSave.Location = New System.Drawing.Point(546, 109)
        AddHandler btnSave.Click, AddressOf btnSaveRatenzahlungsplanSettings_Click
        tpRatenzahlungsplan.Controls.Add(btnSave)

        ' The page is added to both the pane's controls and its page list so that it is shown and
        ' can be selected like the designer pages.
        TabPane1.Controls.Add(tpRatenzahlungsplan)
        TabPane1.Pages.Add(tpRatenzahlungsplan)
    End Sub
    ''' <summary>
    ''' Lays out one row in four columns at x 25, 180, 270 and 370. Because farbPanel is passed
    ''' ByRef, the new swatch is stored in the form field the caller passed, for later reads by the
    ''' save handler.
    ''' </summary>
    Private Sub ErstelleFarbZeile(parent As Control, yPos As Integer, labelText As String, farbe As Color, ByRef farbPanel As Panel, clickHandler As EventHandler)
        Dim lbl As New Label()
        lbl.Text = labelText
        lbl.AutoSize = True
        ' The +3 offset lines the text up with the 22 pixel swatch at yPos.
        lbl.Location = New Point(25, yPos + 3)
        parent.Controls.Add(lbl)

        farbPanel = New Panel()
        farbPanel.Size = New Size(80, 22)
        farbPanel.Location = New Point(180, yPos)
        farbPanel.BorderStyle = BorderStyle.FixedSingle
        farbPanel.BackColor = farbe
        parent.Controls.Add(farbPanel)

        Dim lblPreview As New Label()
        lblPreview.AutoSize = True
        lblPreview.Location = New Point(270, yPos + 3)
        lblPreview.ForeColor = farbe
        lblPreview.Text = "Beispieltext"
        ' The tag, together with the top of yPos+3, is how WaehleFarbe finds this preview again.
        ' Example: swatch top 68, preview top 71, and 63 < 71 < 73 matches; the row-38 preview at
        ' 41 does not.
        lblPreview.Tag = "preview"
        parent.Controls.Add(lblPreview)

        Dim btnPicker As New Button()
        btnPicker.Text = "Ändern..."
        btnPicker.Size = New Size(75, 23)
        btnPicker.Location = New Point(370, yPos)
        AddHandler btnPicker.Click, clickHandler
        parent.Controls.Add(btnPicker)
    End Sub

    Private Sub btnPastColor_Click(sender As Object, e As EventArgs)
        WaehleFarbe(pnlPastColor)
    End Sub

    Private Sub btnCurrentColor_Click(sender As Object, e As EventArgs)
        WaehleFarbe(pnlCurrentColor)
    End Sub

    Private Sub btnFutureColor_Click(sender As Object, e As EventArgs)
        WaehleFarbe(pnlFutureColor)
    End Sub

    ''' <summary>
    ''' The dialog opens with the swatch's current colour. On cancel nothing changes, and on OK only
    ''' the on-screen swatch and preview change until the save button is pressed.
    ''' </summary>
    Private Sub WaehleFarbe(panel As Panel)
        Using dialog As New ColorDialog()
            dialog.Color = panel.BackColor
            dialog.FullOpen = True

            If dialog.ShowDialog() = DialogResult.OK Then
                panel.BackColor = dialog.Color
                ' Aktualisiere die Vorschau direkt
                Dim parent = panel.Parent
                For Each ctrl As Control In parent.Controls
                    ' CStr on a Nothing tag yields Nothing, which never equals "preview", so
                    ' untagged labels such as the row captions are skipped.
                    If TypeOf ctrl Is Label AndAlso CStr(ctrl.Tag) = "preview" AndAlso ctrl.Top > panel.Top - 5 AndAlso ctrl.Top < panel.Top + 5 Then
                        ctrl.ForeColor = dialog.Color
                        Exit For
                    End If
                Next
            End If
        End Using
    End Sub

    Private Sub btnSaveRatenzahlungsplanSettings_Click(sender As Object, e As EventArgs)
        ' Saves the current swatch colours, so any colour chosen in WaehleFarbe since loading is
        ' stored, even if the preview lookup failed.
        My.Settings.Ratenzahlungsplan_PastEntriesColor = pnlPastColor.BackColor
        My.Settings.Ratenzahlungsplan_CurrentEntriesColor = pnlCurrentColor.BackColor
        My.Settings.Ratenzahlungsplan_FutureEntriesColor = pnlFutureColor.BackColor
        Toolbox.SettingsHelper.SafeSave(My.Settings)

        MessageBox.Show("Farbeinstellungen gespeichert.", "Ratenzahlungsplan", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub
End Class
