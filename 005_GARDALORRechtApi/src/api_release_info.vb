''' <summary>
''' Bundles a release with its downloads and features and picks installable packages from the
''' downloads. UpdateAvailable and SetupAvailable return the first download whose variation_type is
''' exactly "UPDATE" or "SETUP", or Nothing when the list is missing, empty or has no match.
''' </summary>
Public Class api_release_info
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_release_info)
	Public Property release As GARDALOR.Recht.Api.api_release
	Public Property downloads As List(Of GARDALOR.Recht.Api.api_download)
	Public Property features As List(Of GARDALOR.Recht.Api.api_feature)

	Public Function UpdateAvailable() As GARDALOR.Recht.Api.api_download
		If downloads Is Nothing OrElse 0 = downloads.Count Then Return Nothing

		Return downloads.Where(Function(c) c.variation_type = "UPDATE").FirstOrDefault
	End Function
	Public Function SetupAvailable() As GARDALOR.Recht.Api.api_download
		If downloads Is Nothing OrElse 0 = downloads.Count Then Return Nothing

		Return downloads.Where(Function(c) c.variation_type = "SETUP").FirstOrDefault

	End Function

End Class
