''' <summary>
''' Version record for a product whose version function returns "major.minor", for example "2.1" for
''' major 2 and minor 1, and an empty string unless both numbers have values.
''' </summary>
Public Class api_version
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_version)

	Public Property product As Integer
	Public Property comment As String
	Public Property major As Integer?
	Public Property minor As Integer?
	Public Property systemvoraussetzungen As String

	Public Property is_public As Boolean

	Public Function version() As String
		version = ""
		If major.HasValue Then
			If minor.HasValue Then
				version = major.Value.ToString & "." & minor.Value.ToString
			End If
		End If
	End Function
End Class
