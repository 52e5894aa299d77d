''' <summary>
''' Describes a downloadable item loaded through api_handler; getCompleteUrl yields the address to
''' fetch, preferring an explicit url over one built from file.
''' </summary>
Public Class api_download
 Inherits api_handler(Of api_download)
 Public Property variation_type As String
 Public Property operating_system As String
 Public Property product As Integer?
 Public Property version As Integer?
 Public Property version_from As Integer?
 Public Property release As Integer?
 Public Property release_from As Integer?
 Public valid_from As DateTime?
 Public valid_until As DateTime?
 Public title As String
 Public name As String
 Public order As Integer?
 Public info As String
 Public icon_name As String
 Public file As String
 Public url As String
 Public is_public As Boolean
 Public video_length As DateTime?
 Public code As String
 Public pw_required As String

 Property local_filename As String
 Function getCompleteUrl() As String
  ' A non-empty url wins; otherwise file goes through ApiURLs.GetCompleteUrl and that result's URL
  ' member is returned.
  If url IsNot Nothing AndAlso url <> "" Then
   Return url
  End If
  Return (ApiURLs.GetCompleteUrl(file)).URL
 End Function

End Class
