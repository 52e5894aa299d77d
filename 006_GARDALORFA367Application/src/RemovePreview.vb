''' <summary>
''' Holds counts, all starting at zero, and example strings for a removal preview.
''' </summary>
Public Class RemovePreview
	Public TotalDocuments As Integer = 0
	Public DocumentsWithMatches As Integer = 0
	Public TotalMatchesFound As Integer = 0
	Public WillBeDeleted As Integer = 0
	Public Examples As New List(Of String)()
End Class
