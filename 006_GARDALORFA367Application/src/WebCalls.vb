''' <summary>
''' Beschreibung zu WebCalls.
''' </summary>
Public Class WebCalls

    ''' <summary>
    ''' Hands the address to the shell through Process.Start, so the system's default handler opens
    ''' it. On any failure the user sees a German message box with the exception text and the caller
    ''' gets Nothing. The result can also be Nothing when the shell starts no new process, so
    ''' callers must not rely on a returned Process.
    ''' </summary>
    Public Shared Function CallUrl(url As String) As Process
        Dim ret As Process = Nothing
        Try
            ret = Process.Start(url)

        Catch ex As Exception
            MsgBox("Der Aufruf des Browsers scheint nicht zu funktionieren! " & vbCrLf & ex.Message)
        End Try
        Return ret
    End Function

    ''' <summary>
    ''' Starts the download address held in Toolbox.Tools directly rather than through CallUrl, so a
    ''' failure shows its own message and nothing is returned.
    ''' </summary>
    Public Shared Sub DownloadTeamViewer()
        Try
            Process.Start(Toolbox.Tools.TeamviewerDownloadUrl)
        Catch ex As Exception
            MsgBox("Download konnte nicht gestartet werden: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Copies the download address, executable name and SHA-256 value from the product info
    ''' received from the API into Toolbox.Tools. It must run after that info is loaded, and before
    ''' DownloadTeamViewer if the server values should apply. Each value replaces the current
    ''' setting only when it is non-empty. Missing product info, or any exception, silently leaves
    ''' all settings as they were.
    ''' </summary>
    Friend Shared Sub InitTeamViewerConfig()
        Try
            If Recht.Api.webData.ProductInfo IsNot Nothing AndAlso Recht.Api.webData.ProductInfo.product IsNot Nothing Then
                If Not String.IsNullOrEmpty(Recht.Api.webData.ProductInfo.product.teamviewer_url) Then Toolbox.Tools.TeamviewerDownloadUrl = Recht.Api.webData.ProductInfo.product.teamviewer_url
                If Not String.IsNullOrEmpty(Recht.Api.webData.ProductInfo.product.teamviewer_exe) Then Toolbox.Tools.TeamviewerExeName = Recht.Api.webData.ProductInfo.product.teamviewer_exe
                If Not String.IsNullOrEmpty(Recht.Api.webData.ProductInfo.product.teamviewer_sha256) Then Toolbox.Tools.TeamviewerSha256 = Recht.Api.webData.ProductInfo.product.teamviewer_sha256
            End If
        Catch
        End Try
    End Sub

    ''' <summary>
    ''' This and the following five functions open fixed pages through CallUrl and pass on its
    ''' Process result, which may be Nothing.
    ''' </summary>
    Friend Shared Function SolremexDe() As Process
        Return CallUrl("https://www.vendor.example")
    End Function

    Public Shared Function SolremexProgrammMuster() As Process
        Return CallUrl("https://www.vendor.example/kanzleiservice/forderungsaufstellung-programm-muster/")
    End Function

    Public Shared Function Fa367() As Process
        Return CallUrl("https://claims-statement.example")
    End Function

    Public Shared Function WasIstDerForderungsmanager() As Process
        Return CallUrl("https://claims-statement.example/knowledge-base/was-ist-der-forderungsmanager/")
    End Function

    Public Shared Function OpenFa367DeHilfe() As Process
        Return CallUrl("https://claims-statement.example/hilfe/")
    End Function

    Public Shared Function BestellSeite() As Process
        Return CallUrl("https://claims-statement.example/bestellung/")
    End Function

    ''' <summary>
    ''' Builds the full downloads address from the product's url_downloads via GetCompleteUrl. If
    ''' ProductInfo or product is Nothing, the exception reaches the caller, since nothing here
    ''' catches it.
    ''' </summary>
    Friend Shared Function Downloads() As Process
        With Recht.Api.webData.ProductInfo.product
            Dim url As Recht.Api.ApiURLs.Url_Token = Recht.Api.ApiURLs.GetCompleteUrl(.url_downloads)
            Return CallUrl(url.URL)
        End With ' webData.ProductInfo.product

    End Function

    ''' <summary>
    ''' Resolves the same address as Downloads but returns it as text instead of opening it;
    ''' DownloadURL falls back to it.
    ''' </summary>
    Friend Shared Function DownloadsPageUrl() As String
        With Recht.Api.webData.ProductInfo.product
            Dim url As Recht.Api.ApiURLs.Url_Token = Recht.Api.ApiURLs.GetCompleteUrl(.url_downloads)
            Return url.URL
        End With ' webData.ProductInfo.product

    End Function

    ''' <summary>
    ''' Tries the release-notes address from the product info first. CallUrl catches its own errors,
    ''' so the outer Catch only sees failures in reading product info or building the address. In
    ''' that case the settings template oldapiURL_releasenotes is formatted with the application's
    ''' major version as its first argument and opened instead.
    ''' </summary>
    Friend Shared Function ReleaseNotes() As Process
        Try
            With Recht.Api.webData.ProductInfo.product
                Dim url As Recht.Api.ApiURLs.Url_Token = Recht.Api.ApiURLs.GetCompleteUrl(.url_releasenotes)
                Return CallUrl(url.URL)
            End With
        Catch ex As Exception
            ' The fallback can only fail outside CallUrl, for example on a malformed format
            ' template; then Nothing is returned.
            Try
                Return CallUrl(String.Format(Global.GARDALOR.My.Settings.oldapiURL_releasenotes, My.Application.Info.Version.Major.ToString))
            Catch ex2 As Exception
                Return Nothing
            End Try
        End Try


    End Function

    Public Shared Sub Zinsmethoden()
        CallUrl(Global.GARDALOR.My.Settings.api_url_zinsmethoden)
    End Sub

    ''' <summary>
    ''' The paragraph number is the first format argument of the api_url_dejure template, so
    ''' paragraph 288 fills "288" into its first placeholder.
    ''' </summary>
    Public Shared Sub DeJureBGB(ByVal paragraph As Integer)
        CallUrl(String.Format(Global.GARDALOR.My.Settings.api_url_dejure, paragraph))
    End Sub

    ''' <summary>
    ''' These three open video pages whose addresses come from the application settings; the Process
    ''' result is discarded.
    ''' </summary>
    Friend Shared Sub VideoKurz()
        CallUrl(Global.GARDALOR.My.Settings.api_url_videokurz)
    End Sub

    Friend Shared Sub VideoLang()
        CallUrl(Global.GARDALOR.My.Settings.api_url_videolang)
    End Sub

    Friend Shared Sub Videos()
        CallUrl(Global.GARDALOR.My.Settings.api_url_videos)
    End Sub


    ''' <summary>
    ''' Resolves the address in this order. First comes the setup link from the release info. If
    ''' building that link throws, the downloads page from the product info is used. The fixed
    ''' default at the end is used if there is no release info, or if DownloadsPageUrl itself
    ''' throws.
    ''' </summary>
    Friend Shared Function DownloadURL() As String
        Try
            If Recht.Api.webData.ReleaseInfo IsNot Nothing Then
                Try
                    Return Recht.Api.webData.ReleaseInfo.SetupAvailable().getCompleteUrl()
                Catch ex As Exception
                    Return DownloadsPageUrl()
                End Try
            End If
        Catch ex As Exception

        End Try
        Return "https://software.vendor.example/soft/products/1/download/"
    End Function


End Class
