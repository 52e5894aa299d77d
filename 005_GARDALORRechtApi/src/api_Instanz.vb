''' <summary>
''' A named, titled entry with an integer enum_value, loaded through api_handler.
''' </summary>
Public Class api_Instanz
 Inherits api_handler(Of api_Instanz)
 Public Property name As String
 Public Property titel As String
 Public Property enum_value As Integer
End Class
