' Extends importConfiguration with CSV reading settings: a delimiter that defaults to a semicolon,
' whether the first row holds headers, and a named column map. CsvColumn describes one column by
' index, name and header.
Namespace FA367.DocServer
''' <summary>
''' Useful if you import csv weird files
''' </summary>
Public Class ImportConfigurationCsv
    Inherits importConfiguration

    Public Property delimiter As String = ";" 'default
    Public Property HasHeaders As Boolean = True 'default

    Public Delegate Function EvalFunc(col As CsvColumn, columns As Dictionary(Of String, CsvColumn), row As String()) As String

    Public Columns As Dictionary(Of String, CsvColumn)
End Class

Public Class CsvColumn

    Public Property Index As Integer
    Public Property Name As String
    Public Property Header As String

    Public Property ReferencedColumn As Integer
    Public Property Evaluation As String
End Class
End Namespace
