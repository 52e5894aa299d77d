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

    ''' <summary>
    ''' The interest day new statements start with (Configuration.DefaultVerzinsungsTag), kept in
    ''' EZB.247.
    ''' </summary>
    Private Sub ZinstagGrundeinstellungToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ZinstagGrundeinstellungToolStripMenuItem.Click
        Dim jetzt As String = If(Configuration.DefaultVerzinsungsTag = Configuration.VerzinsungsTag.TagDerZahlung, "Tag der Zahlung", "Tag der Fälligkeit")
        Select Case MsgBox("Verzinsungstag neuer Forderungsaufstellungen (zurzeit: " & jetzt & "):" & vbCrLf & vbCrLf & "Ja = Tag der Zahlung" & vbCrLf & "Nein = Tag der Fälligkeit", MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Question, "Zinstag (Grundeinstellung)")
            Case MsgBoxResult.Yes
                Configuration.DefaultVerzinsungsTag = Configuration.VerzinsungsTag.TagDerZahlung
            Case MsgBoxResult.No
                Configuration.DefaultVerzinsungsTag = Configuration.VerzinsungsTag.TagDerFaelligkeit
            Case Else
                Exit Sub
        End Select
        Configuration.XMLWriteEZB(Configuration.EzbFileName)
    End Sub

    Private Sub NeuberechnenDebuggingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NeuberechnenDebuggingToolStripMenuItem.Click
        Neuberechnen(True)
    End Sub

    Private Sub OptionenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OptionenToolStripMenuItem.Click
        Using frm As New frmOptions
            frm.ShowDialog(Me)
        End Using
    End Sub

    ''' <summary>
    ''' The program configuration: FaConfig.247 and the folders the statements are kept in.
    ''' </summary>
    Private Sub AnwaltsdatenSpeicherortToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AnwaltsdatenSpeicherortToolStripMenuItem.Click
        Using frm As New frmFaConfig247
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

    Private Sub BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem.Click, BasiszinssätzeImInternetToolStripMenuItem.Click, ZinssätzeNach247ToolStripMenuItem.Click
        WebCalls.CallUrl(My.Settings.BasiszinssaetzeBundesbankURL)
    End Sub

    Private Sub Httpforderungsaufstellung367deToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Httpforderungsaufstellung367deToolStripMenuItem.Click
        WebCalls.Fa367()
    End Sub

    Private Sub MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MenuHilfeTorberioSolremexEDVBeratungImInternetToolStripMenuItem.Click
        WebCalls.SolremexDe()
    End Sub

    ''' <summary>
    ''' Without the product info of the web API the page the item names is opened.
    ''' </summary>
    Private Sub DownloadseiteImInternetÖffnenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DownloadseiteImInternetÖffnenToolStripMenuItem.Click
        Try
            WebCalls.Downloads()
        Catch ex As Exception
            WebCalls.CallUrl(FA367.Toolbox.globals.DownloadsURL)
        End Try
    End Sub

    ''' <summary>
    ''' A question to the support address of the error report, as .eml.
    ''' </summary>
    Private Sub SupportmailSchreibenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SupportmailSchreibenToolStripMenuItem.Click
        SupportMail(Nothing)
    End Sub

    ''' <summary>
    ''' The support mail with the anonymised copy of the open statement (as Datei > Anonymisierte
    ''' Kopie writes it) attached.
    ''' </summary>
    Private Sub AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.Click
        If _session.ActiveDocument Is Nothing Then Exit Sub
        Dim anonym As String = IO.Path.Combine(IO.Path.GetTempPath(), "Anonymisiert.367")
        SaveAnonymisedCopy(anonym)
        SupportMail({anonym})
    End Sub

    Private Shared Sub SupportMail(attachments As String())
        olMail.CreateMail("it@firma.example", "Frage zur Forderungsaufstellung", "Sehr geehrter Herr Mustermann," & vbCrLf & vbCrLf &
                                                                             "wir haben folgende Frage zur Forderungsaufstellung:" & vbCrLf & vbCrLf & vbCrLf &
                                                                             "Mit freundlichen Grüßen" & vbCrLf, False, attachments)
    End Sub

#End Region

#Region "Remote support, update service"

    ''' <summary>
    ''' The remote-support program named in the product info is started, downloaded first where it
    ''' is missing.
    ''' </summary>
    Private Sub btnTeamviewer_Click(sender As Object, e As EventArgs) Handles btnTeamviewer.Click, FernwartungStartenToolStripMenuItem.Click
        WebCalls.InitTeamViewerConfig()
        Toolbox.Tools.TeamviewerStarten()
    End Sub

    ''' <summary>
    ''' The download address of TeamViewer Quick Support, as the product info names it.
    ''' </summary>
    Private Sub TeamviewerImInternetToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeamviewerImInternetToolStripMenuItem.Click
        WebCalls.InitTeamViewerConfig()
        WebCalls.CallUrl(Toolbox.Tools.TeamviewerDownloadUrl)
    End Sub

    Private Sub TeamviewerQuickSupportLadenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TeamviewerQuickSupportLadenToolStripMenuItem.Click
        WebCalls.InitTeamViewerConfig()
        WebCalls.DownloadTeamViewer()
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

    Private Sub statusLabelUpdateSupportService_Click(sender As Object, e As EventArgs) Handles statusLabelUpdateSupportService.Click, LizenznummerEintragenToolStripMenuItem.Click
        Using frm As New frmLicense
            frm.ShowDialog(Me)
        End Using
    End Sub

    Private Sub ToolStripStatusUpdateSupportDays_Click(sender As Object, e As EventArgs) Handles ToolStripStatusUpdateSupportDays.Click, WeitereVollversionBestellenToolStripMenuItem.Click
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
