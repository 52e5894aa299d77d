Imports System.IO
Imports System.Net

Namespace FA367.Toolbox
Public Class HtmlTools

    ''' <summary>
    ''' Lädt eine Seite per HTTP GET und gibt den Inhalt zurück; ein Token geht als Bearer-Token mit.
    ''' Bei einem Fehler wird "" zurückgegeben und der Fehler geloggt.
    ''' </summary>
    Public Shared Function GetWebsite(ByVal url As String, ByVal referer As String, ByVal timeoutMs As Integer, ByVal token As String, ByVal userAgent As String) As String
        Try
            Dim request As HttpWebRequest = CType(WebRequest.Create(url), HttpWebRequest)
            request.Timeout = timeoutMs
            If token <> "" Then request.Headers.Add("Authorization", "Bearer " & token)
            If referer <> "" Then request.Referer = referer
            If userAgent <> "" Then request.UserAgent = userAgent
            Using response As WebResponse = request.GetResponse(), reader As New StreamReader(response.GetResponseStream(), Text.Encoding.UTF8)
                Return reader.ReadToEnd()
            End Using
        Catch ex As Exception
            LogTools.LogMessage("GetWebsite(" & url & "): " & ex.Message)
            Return ""
        End Try
    End Function

End Class
End Namespace
