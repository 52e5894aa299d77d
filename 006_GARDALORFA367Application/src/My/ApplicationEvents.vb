Imports System.Configuration
Imports Microsoft.VisualBasic.ApplicationServices

Namespace My

    ''' <summary>
    ''' What the program's files read through My.Application: the licence, the session and
    ''' FaApplication of the main window, the command-line actions, the folders and the demo check.
    ''' </summary>
    Partial Friend Class MyApplication

        Public Enum CheckTypeEnum
            NewJournalPosting
            FileList
        End Enum

#Region "Start"

        ''' <summary>
        ''' Before the main window: the licence terms on the first start (Update stays True in the
        ''' DocServer settings until they are accepted; declining ends the program), the private
        ''' settings saved before an update, the start of the Forderungsmanager demo period and
        ''' the web data for the licence.
        ''' </summary>
        Private Sub MyApplication_Startup(sender As Object, e As StartupEventArgs) Handles Me.Startup
            ReadCommandLine(e.CommandLine)
            KeepSettingsOnSave()
            If Global.GARDALOR.My.Settings.Update Then
                Using frm As New frmLizenz
                    If frm.ShowDialog() <> DialogResult.OK Then
                        e.Cancel = True
                        Exit Sub
                    End If
                End Using
                Global.GARDALOR.My.Settings.Update = False
                SettingsHelper.SafeSave(Global.GARDALOR.My.Settings)
            End If
            ToolsSettings.AutoUpdateSettings()
            If License.IsDemo AndAlso License.LicenseType = LicenseCheck.LicenseTypeEnum.SKFM367 Then LicenseCheck.License.ButtonDemoStart = FmDemoTracker.ErsterGebrauch()
            ApiRetriever.SetKeys(License.LicenseKey, Global.GARDALOR.My.Settings.ActivationKey)
            ApiRetriever.Load_Everything_Necessary()
        End Sub

        Private Shared _keepingSettings As Boolean

        ''' <summary>
        ''' Mono saves every setting not assigned in this run as empty, so each one is assigned
        ''' again before a save; once a run.
        ''' </summary>
        Friend Shared Sub KeepSettingsOnSave()
            If _keepingSettings Then Exit Sub
            _keepingSettings = True
            For Each settings As ApplicationSettingsBase In {My.Settings, Global.GARDALOR.My.Settings, Global.GARDALOR.Recht.Api.My.MySettings.Default}
                AddHandler settings.SettingsSaving, Sub(s, a)
                                                       For Each v As SettingsPropertyValue In DirectCast(s, ApplicationSettingsBase).PropertyValues
                                                           v.PropertyValue = v.PropertyValue
                                                       Next
                                                   End Sub
            Next
        End Sub

        ''' <summary>
        ''' exe &lt;file.367&gt; [-merge f][-import f.csv][-posting '…'][-saveas f][-export f.csv]
        ''' [-printpdf f.pdf [/config.ini]], or -h[elp] or /? for the help text. Any of the batch
        ''' actions makes the run silent; help alone keeps the window. The first other argument is
        ''' the statement file. Friend: the tests read a command line too.
        ''' </summary>
        Friend Sub ReadCommandLine(args As IList(Of String))
            Dim i As Integer = 0
            While i < args.Count
                Select Case args(i).ToLower
                    Case "-h", "-help", "/?"
                        _Action_Help = True
                    Case "-merge"
                        _Action_Merge = True
                        _Action_MergeFile = NextValue(args, i)
                    Case "-import"
                        _Action_Import = True
                        _Action_ImportFile = NextValue(args, i)
                    Case "-posting"
                        _Action_DoPosting = True
                        _Action_Posting = NextValue(args, i)
                    Case "-saveas"
                        _Action_SaveAs = True
                        _Action_SaveAsFile = NextValue(args, i)
                    Case "-export"
                        _Action_Export = True
                        _Action_ExportFile = NextValue(args, i)
                    Case "-printpdf"
                        _Action_PrintPDF = True
                        _Action_PrintPDFFile = NextValue(args, i)
                        ' An optional /config.ini follows the PDF name; no code reads it.
                        If i + 1 < args.Count AndAlso args(i + 1).StartsWith("/") AndAlso args(i + 1) <> "/?" Then i += 1
                    Case Else
                        If _Action_File = "" AndAlso Not args(i).StartsWith("-") Then _Action_File = args(i)
                End Select
                i += 1
            End While
            _Silent = _Action_Merge Or _Action_Import Or _Action_DoPosting Or _Action_SaveAs Or _Action_Export Or _Action_PrintPDF
        End Sub

        ''' <summary>
        ''' The value after the parameter at i, or "" when the next argument is another parameter.
        ''' A value in single quotes may hold blanks, which split it into several arguments: they
        ''' are joined up to the closing quote, and the quotes are dropped.
        ''' </summary>
        Private Shared Function NextValue(args As IList(Of String), ByRef i As Integer) As String
            If i + 1 >= args.Count OrElse args(i + 1).StartsWith("-") Then Return ""
            i += 1
            Dim value As String = args(i)
            If value.StartsWith("'") Then
                While Not (value.Length > 1 AndAlso value.EndsWith("'")) AndAlso i + 1 < args.Count
                    i += 1
                    value &= " " & args(i)
                End While
                value = value.Trim("'"c)
            End If
            Return value
        End Function

        Public ReadOnly Property Silent As Boolean
        Public ReadOnly Property Action_Help As Boolean
        Public ReadOnly Property Action_Merge As Boolean
        Public ReadOnly Property Action_MergeFile As String = ""
        Public ReadOnly Property Action_Import As Boolean
        Public ReadOnly Property Action_ImportFile As String = ""
        Public ReadOnly Property Action_DoPosting As Boolean
        Public ReadOnly Property Action_Posting As String = ""
        Public ReadOnly Property Action_SaveAs As Boolean
        Public ReadOnly Property Action_SaveAsFile As String = ""
        Public ReadOnly Property Action_Export As Boolean
        Public ReadOnly Property Action_ExportFile As String = ""
        Public ReadOnly Property Action_PrintPDF As Boolean
        Public ReadOnly Property Action_PrintPDFFile As String = ""
        ''' <summary>
        ''' The statement file the command line names; the batch actions work on it.
        ''' </summary>
        Public ReadOnly Property Action_File As String = ""

        ''' <summary>
        ''' There is no splash screen form; with one, it is hidden so it cannot cover a dialog.
        ''' </summary>
        Public Sub CloseSplashScreenBeforeDialog()
            If Me.SplashScreen IsNot Nothing Then Me.HideSplashScreen()
        End Sub

#End Region

#Region "Main window"

        ''' <summary>
        ''' Both are set by frmMain.New.
        ''' </summary>
        Public Property FaApplication As FaApplication
        Public Property Session As DocServer.Session

        ''' <summary>
        ''' The creditors offered in the new-file wizard besides the configured addresses.
        ''' </summary>
        Public ReadOnly Property GläubigerListe As New List(Of Gläubiger)

        ''' <summary>
        ''' The script myPython runs.
        ''' </summary>
        Public Property PythonCode As String = ""

        Public Property LogLevel As GlobalConfig.LogLevelEnum
            Get
                Return GlobalConfig.LogLevel
            End Get
            Set(value As GlobalConfig.LogLevelEnum)
                GlobalConfig.LogLevel = value
            End Set
        End Property

        ''' <summary>
        ''' At log level Debug a PDF output also writes the accounts as .DebugInfo.xml.
        ''' </summary>
        Public ReadOnly Property ExportAccountDebugInfo As Boolean
            Get
                Return GlobalConfig.LogLevel = GlobalConfig.LogLevelEnum.Debug
            End Get
        End Property

        ''' <summary>
        ''' The cache of the file-list panel; without the panel, the cache of the default folder.
        ''' </summary>
        Public ReadOnly Property FM_Cache As FManager.Cache
            Get
                If My.Forms.m_frmMain IsNot Nothing AndAlso My.Forms.m_frmMain.PanelNewPremium.Cache IsNot Nothing Then
                    Return My.Forms.m_frmMain.PanelNewPremium.Cache
                End If
                Return FManager.Cache.Create(DefaultFolder)
            End Get
        End Property

#End Region

#Region "Licence"

        Private _License As LicenseCheck.License

        ''' <summary>
        ''' Built from the keys stored in the DocServer settings. Without a key the program runs as
        ''' the demo.
        ''' </summary>
        Public ReadOnly Property License As LicenseCheck.License
            Get
                If _License Is Nothing Then
                    _License = New LicenseCheck.License(Global.GARDALOR.My.Settings.LicenseKey, Global.GARDALOR.My.Settings.ActivationKey)
                End If
                Return _License
            End Get
        End Property

        Public Sub SetNewLicenseKey(LicenseKey As String, ActivationKey As String)
            Global.GARDALOR.My.Settings.LicenseKey = LicenseKey
            Global.GARDALOR.My.Settings.ActivationKey = ActivationKey
            SettingsHelper.SafeSave(Global.GARDALOR.My.Settings)
            ApiRetriever.SetKeys(LicenseKey, ActivationKey)
            _License = Nothing
        End Sub

        Public Sub DeleteLicense()
            SetNewLicenseKey("", "")
        End Sub

        ''' <summary>
        ''' True when the licence passes its full check and, for a demo, its test period has not
        ''' ended. Otherwise the demo-end dialog is shown and False returned; without a key nothing
        ''' passes.
        ''' </summary>
        Public Function CheckDemo(CheckType As CheckTypeEnum) As Boolean
            Dim result As LicenseCheck.LicenseMatchingErrors = License.FullCheck
            If (result And (LicenseCheck.LicenseMatchingErrors.ProfessionalOK Or LicenseCheck.LicenseMatchingErrors.OtherOK)) <> 0 AndAlso
                Not (License.IsDemo AndAlso License.EvalDays < 0) Then
                Return True
            End If
            CloseSplashScreenBeforeDialog()
            Using frm As New frmDemoEndModern
                frm.ShowDialog()
            End Using
            Return False
        End Function

        ''' <summary>
        ''' The net price of today for the Forderungsaufstellung, or with isFM for the
        ''' Forderungsmanager: the latest entry of the price list that is already valid.
        ''' </summary>
        Public Function AktuellerPreisInEuro(isFM As Boolean) As Decimal
            Dim edition As Integer = If(isFM, webData.EDITION_FM, webData.EDITION_FA)
            Dim preis As api_PriceList = webData.Preisliste().Where(Function(p) p.edition.GetValueOrDefault = edition AndAlso p.gueltig_ab <= Today).OrderByDescending(Function(p) p.gueltig_ab).FirstOrDefault
            If preis Is Nothing Then Return 0
            Return preis.zinssatz_oder_betrag
        End Function

        Public Function MwStSatz(Optional datum As Date? = Nothing) As Decimal
            Return webData.MwStSatz(If(datum, Today))
        End Function

#End Region

#Region "Folders"

        ''' <summary>
        ''' The document folder in the order frmFaConfig247 names: the central one from
        ''' FaConfig.247, the user's own setting, then the user's documents; a missing folder is
        ''' skipped.
        ''' </summary>
        Public ReadOnly Property DefaultFolder As String
            Get
                If System.IO.Directory.Exists(DocServer.Configuration.DocumentNewDefaultPath) Then Return DocServer.Configuration.DocumentNewDefaultPath
                If System.IO.Directory.Exists(My.Settings.DocumentFolder) Then Return My.Settings.DocumentFolder
                Return Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
            End Get
        End Property

        ''' <summary>
        ''' The file list's archive and its templates of dunning letters, below the document folder;
        ''' the file list reads no folder whose name starts with ".".
        ''' </summary>
        Public ReadOnly Property ArchiveFolder As String
            Get
                Return Folder(DefaultFolder, ".Archiv")
            End Get
        End Property

        Public ReadOnly Property MahnvorlagenFolder As String
            Get
                Return Folder(DefaultFolder, ".Vorlagen")
            End Get
        End Property

        ''' <summary>
        ''' The payment import works in these folders below the document folder.
        ''' </summary>
        Public ReadOnly Property ImportFolder As String
            Get
                Return Folder(DefaultFolder, "Zahlungsimport")
            End Get
        End Property

        Public ReadOnly Property ImportInFolder As String
            Get
                Return Folder(ImportFolder, "Eingang")
            End Get
        End Property

        Public ReadOnly Property ImportDefinitionsFolder As String
            Get
                Return Folder(ImportFolder, "Definitionen")
            End Get
        End Property

        Public ReadOnly Property ImportProcessFolder As String
            Get
                Return Folder(ImportFolder, "In Bearbeitung")
            End Get
        End Property

        Public ReadOnly Property ImportDoneFolder As String
            Get
                Return Folder(ImportFolder, "Erledigt")
            End Get
        End Property

        ''' <summary>
        ''' The user's private settings (lawyer data, licence) as saved before an update, and the
        ''' flag that asks the next start to load them.
        ''' </summary>
        Public ReadOnly Property PrivateSettingsFile As String
            Get
                Return System.IO.Path.Combine(Folder(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), DocServer.Configuration.ApplicationSubFolder), "PrivateSettings.xml")
            End Get
        End Property

        Public ReadOnly Property PrivateFlagFile As String
            Get
                Return System.IO.Path.ChangeExtension(PrivateSettingsFile, ".flag")
            End Get
        End Property

        ''' <summary>
        ''' The subfolder name below parent, created when missing.
        ''' </summary>
        Private Shared Function Folder(parent As String, name As String) As String
            Dim path As String = System.IO.Path.Combine(parent, name)
            System.IO.Directory.CreateDirectory(path)
            Return path
        End Function

#End Region

    End Class

End Namespace
