' Stand-in for the DevExpress WinForms suite: DevExpress.XtraPdfViewer and
' DevExpress.XtraSpreadsheet (plus DevExpress.Spreadsheet.Row). These are renderers: plain controls that keep what they are given.
' Written from the project's callers only.

Namespace DevExpress.XtraPdfViewer
    ''' <summary>Keeps the path of the loaded document and shows it as text.</summary>
    Public Class PdfViewer
        Inherits UserControl
        Public ReadOnly Property DocumentFilePath As String
        Public Sub LoadDocument(filePath As String)
            _DocumentFilePath = filePath
            Invalidate()
        End Sub
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, DocumentFilePath, Font, ClientRectangle, ForeColor, TextFormatFlags.WordBreak)
        End Sub
    End Class
End Namespace

Namespace DevExpress.XtraSpreadsheet
    Public Class SpreadsheetControl
        Inherits UserControl
    End Class
End Namespace

Namespace DevExpress.Spreadsheet
    ''' <summary>A worksheet row (only named as a type by the callers).</summary>
    Public Interface Row
    End Interface
End Namespace
