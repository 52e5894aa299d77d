''' <summary>
''' Has no members. Bookmarks are added through cWinwordWordBasic.AddBookmark.
''' </summary>
Partial Public Class WordTextmarken


End Class
