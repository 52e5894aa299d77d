' Describes one release of a product version and turns it into display text and an update
' decision. ReleaseCategoryText maps the integer category onto German labels by the enum below.
' Version_ToString joins die_version's major and minor with release and an optional revision.
' IsNewer compares those same parts with the running application's assembly version, so
' die_version must be set before either version method runs.
Imports GARDALOR.Recht.Api.api_release.Release_category_enum

Public Class api_release
	Inherits GARDALOR.Recht.Api.api_handler(Of GARDALOR.Recht.Api.api_release)

	''' <summary>
	''' Members take the values 0 to 3 in declared order; category stores the raw integer, and any
	''' other value yields "unbekannt".
	''' </summary>
	Public Enum Release_category_enum As Integer
		RELEASE_CATEGORIES_OPTIONAL   '  - Release is Optional - a Update
		RELEASE_CATEGORIES_IMPROVE    '  - Release is an improvement of the current version (Release)
		RELEASE_CATEGORIES_IMPORTANT  '  - Release is an important update
		RELEASE_CATEGORIES_NEW_VERSION '  - New Version (major release)
	End Enum

	Public Property die_version As GARDALOR.Recht.Api.api_version
	Public Property version As Integer
	Public Property release As Integer
	Public Property revision As Integer?
	Public Property build_date As Date?
	Public Property comment As String
	Public Property category As Integer
	Public Property version_state As Integer
	Public Property approved As Boolean?
	Public Property approve_date As Date?
	Public Property publish As Boolean?
	Public Property publish_date As Date?
	Public Property from_eval_date As Date?
	Public Function ReleaseCategoryText() As String
		Select Case category
			Case Release_category_enum.RELEASE_CATEGORIES_OPTIONAL : Return "Optionales Update"
			Case Release_category_enum.RELEASE_CATEGORIES_IMPROVE : Return "Verbesserung"
			Case Release_category_enum.RELEASE_CATEGORIES_IMPORTANT : Return "Wichtiges Update"
			Case Release_category_enum.RELEASE_CATEGORIES_NEW_VERSION : Return "Neue Version (erstes Release)"
			Case Else : Return "unbekannt"
		End Select
	End Function
	Public Function Version_ToString() As String
		Version_ToString = die_version.major.Value & "." & die_version.minor.Value & "." & release
		If revision.HasValue Then Version_ToString = Version_ToString & "." & revision.Value
	End Function

	''' <summary>
	''' Compares major, then minor, then release against Build, then revision against Revision. At
	''' each level a higher part returns True and a lower part returns False.
	''' </summary>
	Public Function IsNewer() As Boolean
		Dim current As System.Version
		current = My.Application.Info.Version

		If die_version.major > current.Major Then Return True

		If die_version.major = current.Major Then
			If die_version.minor > current.Minor Then Return True
		Else
			Return False
		End If
		If die_version.minor = current.Minor Then
			If release > current.Build Then Return True
			If release < current.Build Then Return False
		Else
			Return False
		End If

		If revision Is Nothing Then
			Return False
		Else
			If revision Is Nothing Then Return False
			If revision.Value > current.Revision Then Return True
		End If

		Return False

	End Function
End Class
