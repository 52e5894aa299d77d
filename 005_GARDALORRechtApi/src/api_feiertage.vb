Imports System
Imports Newtonsoft.Json
Public Class api_feiertage
    Inherits api_handler(Of api_feiertage)

    ''' <summary>
    ''' Nested map from two string keys to holiday entries, each a date with a note.
    ''' </summary>
    Public Property Feiertage As Dictionary(Of String, Dictionary(Of String, feiertag))

End Class

Public Class feiertag
    Public Property datum As Date
    Public Property hinweis As String
End Class
