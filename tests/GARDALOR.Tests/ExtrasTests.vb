Imports System.Configuration
Imports System.Globalization
Imports System.IO
Imports System.Net
Imports System.Net.Sockets
Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.EVVONEX.DocServer
Imports GARDALOR.FA367.Application
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.Recht.Api
Imports Xunit
Imports PT = GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum
Imports Mode = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum
Imports AppMy = GARDALOR.FA367.Application.My

''' <summary>
''' Part 006, Extras and Hilfe: base rates, the update check against the web API stand-in, the web
''' links and the dialogs of the menus and the status line. The main window is frmMain's default
''' instance of an STA thread, not shown; a dialog it opens is closed from Application.Idle.
''' </summary>
Public Class ExtrasTests

    ' 10.000 EUR at 5 points over the base rate from 15.05.2023, interest to 15.09.2023 (TagDerZahlung:
    ' 46 days at 1,62 + 5 %, 77 days at 3,12 + 5 %). With 4,12 % from 01.07.2023 the second period
    ' gives 10.000 x 9,12 % x 77/365 = 192,39; read again from EZB.247 it is 171,30 again.
    <Fact>
    Public Sub EditedBaseRateChangesTheInterestAndRereadingRestoresIt()
        OnSta(
            Sub()
                Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                Dim main As frmMain = AppMy.MyProject.Forms.frmMain
                Dim doc As Document = AppMy.MyProject.Application.Session.NewActiveDocument()
                doc.Head.Verzinsungstag = GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag.TagDerZahlung
                PostingFactory.CreateAndAddJournalPosting(doc, #5/15/2023#, PT.Forderungsänderung, 10000D, 5D, Mode.EZB, "Forderung")
                PostingFactory.CreateAndAddJournalPosting(doc, #9/15/2023#, PT.ZinsenBisHeute, 0D, 0D, Mode.None, "Zinsen")
                Dim zinsen = Function() doc.AccountManager.GetAccounts(AccountGroup.AccountGroupEnum.MainDebitInterest)(0).AccountPostings.Select(Function(a) a.Debit).ToArray()
                Assert.Equal({83.43D, 171.3D}, zinsen())
                Try
                    Using frm As New frmZinsaenderungen
                        frm.Show()
                        frm.dtZinsaenderungen.Select().Single(Function(r) CDate(r("GültigAb")) = #7/1/2023#)("Zinssatz") = 4.12D
                        InterestManager.ReadEZBDataTable(frm.dtZinsaenderungen)
                    End Using
                    doc.AccountManager.ProcessSortedJournal(doc.Journal, doc.RegularPostings)
                    Assert.Equal({83.43D, 192.39D}, zinsen())
                Finally
                    main.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.PerformClick()
                End Try
                Assert.Equal({83.43D, 171.3D}, zinsen())
            End Sub)
    End Sub

    ' The stand-in's newest published release is 1.9.2.31 (id 11); the release 2.0 in its data is
    ' not published. Without an answer the program has no release to offer.
    <Fact>
    Public Sub UpdateCheckFindsTheNewerReleaseOfTheWebApiAndNoneWithoutAnswer()
        Dim settings = Global.GARDALOR.Recht.Api.My.MySettings.Default
        ' The answers are cached in the settings: the other tests get back the ones they had.
        Dim saved = settings.PropertyValues.Cast(Of SettingsPropertyValue).ToDictionary(Function(v) v.Name, Function(v) v.PropertyValue)
        Dim port As Integer = FreePort()
        settings.api_product_info__URL = "http://127.0.0.1:" & port & "/fa367/{2}/product-info/"
        settings.api_release_info__URL = "http://127.0.0.1:" & port & "/soft/api/release/{1}/"
        Dim server As New Global.ApiServer.ApiServer(port)
        server.Start()
        Try
            ApiRetriever.Load_Everything_Necessary(True)
            Dim release As api_release = webData.ProductInfo.release_available
            Assert.Equal("1.9.2.31", release.Version_ToString)
            Assert.True(release.IsNewer)
            Assert.Equal({"Ratenzahlungsplan", "Gebührentabellen"}, webData.ReleaseInfo.features.Select(Function(f) f.name))

            server.Stop()
            ApiRetriever.Load_Everything_Necessary(True)
            Assert.Null(webData.ProductInfo.release_available)
            Assert.Null(webData.ProductInfo.product)
        Finally
            server.Stop()
            For Each v In saved
                settings(v.Key) = v.Value
            Next
        End Try
    End Sub

    ' Same major and minor as the running program: a higher build is newer, a lower build is
    ' older even with a higher revision (it is not offered as update).
    <Theory>
    <InlineData(1, 0, True)>
    <InlineData(-1, 1, False)>
    Public Sub UpdateCheckComparesTheBuildBeforeTheRevision(build As Integer, revision As Integer, newer As Boolean)
        Dim current As Version = If(Reflection.Assembly.GetEntryAssembly(), GetType(api_release).Assembly).GetName().Version
        Dim release As New api_release With {.die_version = New api_version With {.major = current.Major, .minor = current.Minor}, .release = current.Build + build, .revision = current.Revision + revision}
        Assert.Equal(newer, release.IsNewer)
    End Sub

    ' Each link opens the address of its URL setting; the settings name executable scripts here,
    ' which write down what was opened.
    <Theory>
    <InlineData("BGBGesetzlZinssatzToolStripMenuItem", "bgb-246")>
    <InlineData("ToolStripMenuItem33", "bgb-247")>
    <InlineData("BGBVerzugszinsenUndSonstigerVerzugsschadenToolStripMenuItem", "bgb-288")>
    <InlineData("BGBAnrechnungDerLeistungAufMehrereForderungenToolStripMenuItem", "bgb-366")>
    <InlineData("BGBToolStripMenuItem", "bgb-367")>
    <InlineData("GBGToolStripMenuItem", "bgb-497")>
    <InlineData("ZinsmethodenToolStripMenuItem", "zinsmethoden")>
    <InlineData("BasiszinssätzeDerEZBSeiteDerBundesbankToolStripMenuItem", "bundesbank")>
    <InlineData("OnlineFAQToolStripMenuItem", "faq")>
    <InlineData("VideosTutorialsImInterneToolStripMenuItem", "videos")>
    Public Sub LinkOpensTheAddressOfItsSetting(item As String, page As String)
        Dim folder As String = Path.Combine(Path.GetTempPath(), "links_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(folder)
        Dim opened As String = Path.Combine(folder, "opened.txt")
        Dim script As String = Path.Combine(folder, page)
        File.WriteAllText(script, "#!/bin/sh" & vbLf & "echo ""$0"" > """ & opened & """" & vbLf)
        Process.Start("chmod", "+x """ & script & """").WaitForExit()
        Dim docServer As ApplicationSettingsBase = DocServerSettings()
        Dim saved = {docServer("api_url_dejure"), docServer("api_url_zinsmethoden"), docServer("api_url_help_faq"), docServer("api_url_videos"), AppMy.MySettings.Default.BasiszinssaetzeBundesbankURL}
        docServer("api_url_dejure") = Path.Combine(folder, "bgb-{0}")
        docServer("api_url_zinsmethoden") = Path.Combine(folder, "zinsmethoden")
        docServer("api_url_help_faq") = Path.Combine(folder, "faq")
        docServer("api_url_videos") = Path.Combine(folder, "videos")
        AppMy.MySettings.Default.BasiszinssaetzeBundesbankURL = Path.Combine(folder, "bundesbank")
        Try
            Dim dialog As String = DialogOpenedBy(item)
            Assert.Null(dialog)
            Dim waited As Integer = 0
            While Not File.Exists(opened) AndAlso waited < 10000
                Thread.Sleep(100)
                waited += 100
            End While
            Assert.Equal(script, File.ReadAllText(opened).Trim())
        Finally
            docServer("api_url_dejure") = saved(0)
            docServer("api_url_zinsmethoden") = saved(1)
            docServer("api_url_help_faq") = saved(2)
            docServer("api_url_videos") = saved(3)
            AppMy.MySettings.Default.BasiszinssaetzeBundesbankURL = CStr(saved(4))
            Directory.Delete(folder, True)
        End Try
    End Sub

    ' Options, licence terms and about box from the menus, licence and order dialog from the
    ' update-service labels; remote support finds no program here and asks whether to download it.
    <Theory>
    <InlineData("OptionenToolStripMenuItem", "frmOptions")>
    <InlineData("LizenzbedingungenToolStripMenuItem", "frmLizenz")>
    <InlineData("MenuHilfeÜberForderungsaufstellungNach367ToolStripMenuItem", "frmAbout")>
    <InlineData("statusLabelUpdateSupportService", "frmLicense")>
    <InlineData("ToolStripStatusUpdateSupportDays", "frmOrder")>
    <InlineData("btnTeamviewer", "MessageBoxForm Fernwartung")>
    Public Sub ItemOpensItsDialog(item As String, dialog As String)
        Dim opened As String = DialogOpenedBy(item)
        Assert.Equal(dialog, opened)
    End Sub

    ' Extras > Zinstag (Grundeinstellung): Nein (Tag der Fälligkeit) is written to EZB.247 and read
    ' from there again; a new statement takes it. EZB.247 gets its bytes back.
    <Fact>
    Public Sub ZinstagGrundeinstellungGiltFuerNeueForderungsaufstellungen()
        Dim ezb As String = GARDALOR.FA367.DocServer.Configuration.EzbFileName
        Dim original As Byte() = File.ReadAllBytes(ezb)
        Dim tag As GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag
        Try
            OnSta(Sub()
                      AppMy.MyProject.Forms.frmMain.ZinstagGrundeinstellungToolStripMenuItem.PerformClick()
                      GARDALOR.FA367.DocServer.Configuration.DefaultVerzinsungsTag = GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag.TagDerZahlung
                      Server.Configuration.ReloadInterests()
                      tag = AppMy.MyProject.Application.Session.NewActiveDocument().Head.Verzinsungstag
                  End Sub, Sub(f) Click(f, "No"))
        Finally
            File.WriteAllBytes(ezb, original)
            GARDALOR.FA367.DocServer.Configuration.DefaultVerzinsungsTag = GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag.TagDerZahlung
        End Try
        Assert.Equal(GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag.TagDerFaelligkeit, tag)
    End Sub

    ' Extras > Zinstag (Grundeinstellung) (Ja) on a machine whose culture writes a decimal point
    ' (en-US) saves EZB.247; read again (Zinsänderungen neu einlesen) the base rate from 01.07.2023
    ' is still 3,12 %, not 312 %. EZB.247 gets its bytes back.
    <Fact>
    Public Sub BasiszinsNachSpeichernMitDezimalpunktUnveraendert()
        Assert.NotNull(Server.Configuration)
        Dim ezb As String = GARDALOR.FA367.DocServer.Configuration.EzbFileName
        Dim original As Byte() = File.ReadAllBytes(ezb)
        Dim satz As Decimal
        Try
            OnSta(Sub()
                      Thread.CurrentThread.CurrentCulture = New CultureInfo("en-US")
                      Dim main As frmMain = AppMy.MyProject.Forms.frmMain
                      main.ZinstagGrundeinstellungToolStripMenuItem.PerformClick()
                      main.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.PerformClick()
                      satz = InterestManager.GetBaseRateAt(#6/30/2023#, GARDALOR.FA367.DocServer.Configuration.VerzinsungsTag.TagDerZahlung)
                  End Sub, Sub(f) Click(f, "Yes"))
        Finally
            File.WriteAllBytes(ezb, original)
            OnSta(Sub() AppMy.MyProject.Forms.frmMain.MenuExtrasZinsänderungenNeuEinlesenToolStripMenuItem.PerformClick())
        End Try
        Assert.Equal(3.12D, satz)
    End Sub

    ' Hilfe > Aktuelle Forderungsaufstellung anonymisiert an Support schicken: the .eml to the support
    ' has the anonymised copy attached, with none of the statement's names.
    <Fact>
    Public Sub AnonymisierteForderungsaufstellungAnDenSupport()
        Dim folder As String = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        Dim before = Directory.GetFiles(folder, "*_FA367_Mail.eml")
        OnSta(Sub()
                  Dim main As frmMain = AppMy.MyProject.Forms.frmMain
                  Dim doc As Document = AppMy.MyProject.Application.Session.NewActiveDocument()
                  doc.Head.Gläubiger.Name = "Muster Immobilien GmbH"
                  doc.Head.Schuldner(0).Name = "Beispielmann"
                  doc.Head.InSachen = "Muster Immobilien GmbH ./. Beispielmann"
                  main.AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem.PerformClick()
              End Sub, Sub(f) Click(f, "OK"))
        Dim eml As String = Directory.GetFiles(folder, "*_FA367_Mail.eml").Except(before).Single()
        Try
            Dim content As String = File.ReadAllText(eml)
            Assert.Matches("(?m)^To: it@firma.example", content)
            Dim anhang As String = Text.Encoding.Unicode.GetString(Convert.FromBase64String(content.Split({"filename=Anonymisiert.367"}, StringSplitOptions.None)(1).Split("-"c)(0)))
            Assert.Contains("<Forderungsaufstellung>", anhang)
            Assert.DoesNotContain("Muster", anhang)
            Assert.DoesNotContain("Beispielmann", anhang)
        Finally
            File.Delete(eml)
        End Try
    End Sub

#Region "Helpers"

    ''' <summary>
    ''' Clicks the menu item, status label or button of that name of a main window of a new STA thread
    ''' and closes the dialog the click opens; its type name (a message box with its title), or Nothing
    ''' when none opened.
    ''' </summary>
    Private Shared Function DialogOpenedBy(item As String) As String
        Dim opened As String = Nothing
        OnSta(Sub() ClickItem(ControlOf(AppMy.MyProject.Forms.frmMain, item)),
              Sub(f)
                  If f.Modal AndAlso opened Is Nothing Then opened = f.GetType().Name & If(f.GetType().Name = "MessageBoxForm", " " & f.Text, "")
              End Sub)
        Return opened
    End Function

    ''' <summary>
    ''' The URL settings of the DocServer (part 001), which WebCalls reads.
    ''' </summary>
    Private Shared Function DocServerSettings() As ApplicationSettingsBase
        Return DirectCast(GetType(Server).Assembly.GetType("GARDALOR.My.MySettings").GetProperty("Default").GetValue(Nothing), ApplicationSettingsBase)
    End Function

    Private Shared Function FreePort() As Integer
        Dim listener As New TcpListener(IPAddress.Loopback, 0)
        listener.Start()
        Dim port As Integer = DirectCast(listener.LocalEndpoint, IPEndPoint).Port
        listener.Stop()
        Return port
    End Function

#End Region

End Class
