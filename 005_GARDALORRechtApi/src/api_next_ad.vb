''' <summary>
''' Describes an ad loaded through api_handler; API_URL builds the request address from the
''' previously loaded ad.
''' </summary>
Public Class api_next_ad
 Inherits api_handler(Of api_next_ad)
 Public Property variation As Integer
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

 Friend Overrides Function API_URL() As String
  Dim typename = Me.GetType().Name
  Dim id = 0

  ' OBJECT_LOADED supplies the previous ad, if any; without one, id stays 0.
  Dim _ad As api_next_ad = OBJECT_LOADED
  If _ad IsNot Nothing Then
   id = _ad.id
  End If
  ' For this type the setting api_next_ad__URL is a format string: {0} gets api_product_id and {1}
  ' the id.
  Return String.Format(CStr(My.Settings(typename & "__URL")), api_product_id, id)
 End Function


End Class
