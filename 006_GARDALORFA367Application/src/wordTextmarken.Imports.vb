Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Word
Imports App = Microsoft.Office.Interop.Word.Application

Partial Public Class wordTextmarken

End Class
