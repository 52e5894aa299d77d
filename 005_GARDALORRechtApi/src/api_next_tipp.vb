''' <summary>
''' Describes a tip loaded through api_handler; API_URL builds the request address from the order of
''' the previously loaded tip.
''' </summary>
Public Class api_next_tipp
 Inherits api_handler(Of api_next_tipp)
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
  Dim order = 0

  Dim _next_tipp As api_next_tipp = OBJECT_LOADED
  ' Order stays 0 when no tip is loaded or its order is Nothing.
  If _next_tipp IsNot Nothing AndAlso _next_tipp.order.HasValue Then
   order = _next_tipp.order.Value
  End If
  ' Reads the format string api_next_tipp__URL from settings: {0} gets api_product_id and {1} the
  ' order.
  Return String.Format(CStr(My.Settings(typename & "__URL")), api_product_id, order)

 End Function


End Class
