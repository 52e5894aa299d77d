''' <summary>
''' A feature with description and integer status, tied to version and release.
''' </summary>
Public Class api_feature
 Inherits api_handler(Of api_feature)
 Public Property version As Integer
 Public Property release As Integer
 Public Property name As String
 Public Property beschreibung As String
 Public Property status As Integer
End Class
