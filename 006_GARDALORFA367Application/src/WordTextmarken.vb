''' <summary>
''' Has no members. Bookmarks are added through cWinwordWordBasic.AddBookmark.
''' </summary>
Public Class WordTextmarken


End Class
