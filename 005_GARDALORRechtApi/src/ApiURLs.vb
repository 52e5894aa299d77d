Public Class ApiURLs

    Private Const DEBUG As Boolean = False
    Private Const LOCAL As Boolean = False

    Public Class Url_Token
        Public Property URL As String
        Public Property Token As String
    End Class

    ''' <summary>
    ''' returns the URL and token for the given URL. The token is directly incorporated into the code instead of being read from settings.
    ''' </summary>
    ''' <param name="url"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GetApiUrl(ByVal url As String) As Url_Token

        Return New Url_Token With {
            .URL = url,
            .Token = "YOUR_API_TOKEN"
        }
    End Function

    ''' <summary>
    ''' Joins the settings domain and a path with exactly one slash. A domain of "base" and a part
    ''' of "/info" give "base/info".
    ''' </summary>
    Public Shared Function GetCompleteUrl(ByRef UrlPart As String) As Url_Token

        Dim url As String = My.Settings.apiURL_domain

        ' entferne / beim Zusammensetzen mit part
        Dim FileUrl As String = UrlPart
        ' Mid is 1-based, so Mid(s, 2) drops only the leading slash.
        If FileUrl.StartsWith("/") Then FileUrl = Mid(FileUrl, 2)

        url = AddSlashIf(url)
        url = url & FileUrl

        Return GetApiUrl(url)

    End Function

    ''' <summary>
    ''' Because the parameter is ByRef, the trimmed and slashed value is also written back to the
    ''' caller's variable. An empty string becomes "/".
    ''' </summary>
    Public Shared Function AddSlashIf(ByRef strVariable As String) As String
        strVariable = strVariable.Trim

        If Right(strVariable, 1) <> "/" Then
            strVariable = strVariable & "/"
        End If
        Return strVariable
    End Function
End Class
