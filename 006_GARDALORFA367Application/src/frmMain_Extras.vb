''' <summary>
''' The Extras and Hilfe menus, the links of Informationen (Links), remote support and the
''' update-service labels of the status line: base rates, options, licence terms, order page,
''' update check, help and web pages, about box.
''' </summary>
Partial Public Class frmMain

#Region "Extras"

    ''' <summary>
    ''' The disabled line "Lizenz:" of the menu names the licence in use.
    ''' </summary>
    Private Sub MenuExtrasToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuExtrasToolStripMenuItem.Click
        With My.Application.License
            LizenzToolStripMenuItem.Text = "Lizenz: " & If(LicenseValid(), .LicenseTypeText & " " & .LicenseVersion.ToString, "Demoversion")
        End With
    End Sub

    ''' <summary>
    ''' The edited rate table replaces the base rates the program computes with, is written to
    ''' EZB.247 and the open statement is recomputed with it.
    ''' </summary>
    Private Sub MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuExtrasBearbeitenDerBasiszinsToolStripMenuItem.Click
        _frmZinsaenderungen = New frmZinsaenderungen
        Try
            If _frmZinsaenderungen.ShowDialog(Me) = DialogResult.OK Then
                InterestManager.ReadEZBDataTable(_frmZinsaenderungen.dtZinsaenderungen)
                Configuration.XMLWriteEZB(Configuration.EzbFileName)
                Neuberechnen()
                checkEzbInterestChangeOverdue()
            End If
        Finally
            _frmZinsaenderungen.Dispose()
            _frmZinsaenderungen = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reads the base rates from EZB.247 again and recomputes the open statement.
    ''' </summary>
    Private Sub MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.Click
        Server.Configuration.ReloadInterests()
        InterestManager.Initialize(Configuration.EZBInterestRates)
        Neuberechnen()
        checkEzbInterestChangeOverdue()
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click
        Using frm As New frmOptions
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The licence terms once more, with one button only.
    ''' </summary>
    Private Sub LizenzbedingungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LizenzbedingungenToolStripMenuItem.Click
        Using frm As New frmLizenz(True)
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BestellseiteImInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BestellseiteImInternetToolStripMenuItem.Click, Httpsforderungsaufstellung367debestellungToolStripMenuItem.Click
        WebCalls.BestellSeite()
    End Sub

    ''' <summary>
    ''' Asks the web API for the product info; a release newer than this program is offered in the
    ''' update dialog unless the user chose to skip that version there.
    ''' </summary>
    Private Sub AufUpdatesPrüfenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AufUpdatesPrüfenToolStripMenuItem.Click
        If Not ApiRetriever.Load_Everything_Necessary(True) OrElse webData.ProductInfo.product Is Nothing Then
            MsgBox("Der Update-Server hat nicht geantwortet. Bitte versuchen Sie es später noch einmal.", MsgBoxStyle.Exclamation, "Nach Updates suchen")
            Exit Sub
        End If
        Dim release As api_release = webData.ProductInfo.release_available
        If release Is Nothing OrElse Not release.IsNewer Then
            MsgBox("Sie verwenden die aktuelle Version " & My.Application.Info.Version.ToString & ".", MsgBoxStyle.Information, "Nach Updates suchen")
        ElseIf release.Version_ToString = My.Settings.SkipUpdateVersion Then
            MsgBox("Die neue Version " & release.Version_ToString & " haben Sie übersprungen.", MsgBoxStyle.Information, "Nach Updates suchen")
        Else
            Using frm As New fInstallSkipUpdateAPI With {.product = webData.ProductInfo.product, .release_info = webData.ReleaseInfo}
                frm.lblCurrentVersion.Text = My.Application.Info.Version.ToString
                frm.lblOnlineVersion.Text = release.Version_ToString
                Dim result As DialogResult = frm.ShowDialog(Me)
                If frm.chkSkipThisVersion.Checked Then
                    My.Settings.SkipUpdateVersion = release.Version_ToString
                    SettingsHelper.SafeSave(My.Settings)
                End If
                Select Case result
                    Case DialogResult.OK
                        WebCalls.CallUrl(WebCalls.DownloadURL())
                    Case DialogResult.Retry
                        WebCalls.ReleaseNotes()
                End Select
            End Using
        End If
    End Sub

#End Region

#Region "Hilfe and Informationen (Links)"

    ''' <summary>
    ''' Only an open statement can be sent to the support.
    ''' </summary>
    Private Sub MenuHilfeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuHilfeToolStripMenuItem.Click
        AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Enabled = _session.ActiveDocument IsNot Nothing
    End Sub

    Private Sub MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuHilfeAllgemeinHilfeZurForderungsaufstellungToolStripMenuItem.Click
        WebCalls.OpenFa367DeHilfe()
    End Sub

    Private Sub OnlineFAQToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OnlineFAQToolStripMenuItem.Click
        WebCalls.CallUrl(Global.GARDALOR.My.Settings.api_url_help_faq)
    End Sub

    Private Sub VideosTutorialsImInterneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles VideosTutorialsImInterneToolStripMenuItem.Click
        WebCalls.Videos()
    End Sub

    Private Sub AktuelleReleaseNotesImInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuelleReleaseNotesImInternetToolStripMenuItem.Click
        WebCalls.ReleaseNotes()
    End Sub

    Private Sub MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem.Click
        Using frm As New frmAbout
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub BGBGesetzlZinssatzToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BGBGesetzlZinssatzToolStripMenuItem.Click
        WebCalls.DeJureBGB(246)
    End Sub

    Private Sub ToolStripMenuItem33_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem33.Click
        WebCalls.DeJureBGB(247)
    End Sub

    Private Sub BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem.Click
        WebCalls.DeJureBGB(288)
    End Sub

    Private Sub BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem.Click
        WebCalls.DeJureBGB(366)
    End Sub

    Private Sub BGBToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BGBToolStripMenuItem.Click
        WebCalls.DeJureBGB(367)
    End Sub

    Private Sub GBGToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles GBGToolStripMenuItem.Click
        WebCalls.DeJureBGB(497)
    End Sub

    Private Sub ZinsmethodenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinsmethodenToolStripMenuItem.Click
        WebCalls.Zinsmethoden()
    End Sub

    Private Sub BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem.Click
        WebCalls.CallUrl(My.Settings.BasiszinssaetzeBundesbankURL)
    End Sub

    Private Sub Httpforderungsaufstellung367deToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Httpforderungsaufstellung367deToolStripMenuItem.Click
        WebCalls.Fa367()
    End Sub

#End Region

#Region "Remote support, update service"

    ''' <summary>
    ''' The remote-support program named in the product info is started, downloaded first where it
    ''' is missing.
    ''' </summary>
    Private Sub btnTeamviewer_Click(sender As Object, e As EventArgs) Handles btnTeamviewer.Click
        WebCalls.InitTeamViewerConfig()
        Toolbox.Tools.TeamviewerStarten()
    End Sub

    ''' <summary>
    ''' The status line names the end of the update service of a valid licence and the days left.
    ''' </summary>
    Private Sub frmMain_Load_UpdateService(sender As Object, e As EventArgs) Handles Me.Load
        With My.Application.License
            If LicenseValid() Then
                statusLabelUpdateSupportService.Text = "Update-Service bis " & Format(.SusDate, "dd.MM.yyyy")
                ToolStripStatusUpdateSupportDays.Text = If(.SusDays >= 0, "noch " & .SusDays & " Tage", "abgelaufen - verlängern")
            Else
                statusLabelUpdateSupportService.Text = "Kein Update-Service"
                ToolStripStatusUpdateSupportDays.Text = "Lizenz bestellen"
            End If
        End With
    End Sub

    Private Sub statusLabelUpdateSupportService_Click(sender As Object, e As EventArgs) Handles statusLabelUpdateSupportService.Click
        Using frm As New frmLicense
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ToolStripStatusUpdateSupportDays_Click(sender As Object, e As EventArgs) Handles ToolStripStatusUpdateSupportDays.Click
        Using frm As New frmOrder
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Shared Function LicenseValid() As Boolean
        Try
            Return My.Application.License.IsLicenseValid()
        Catch ex As Exception
            Return False
        End Try
    End Function

#End Region

End Class
