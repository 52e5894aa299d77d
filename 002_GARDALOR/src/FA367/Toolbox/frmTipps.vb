' A hidden web-browser form that moves itself off screen on load, navigates to URL once shown, and
' raises DocumentLoaded when the browser completes a document. The caller must set URL before
' showing the form and handle DocumentLoaded to know when the page is ready.
Imports System.Windows.Forms.VisualStyles.VisualStyleElement
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.MonthCalendar

Namespace FA367.Toolbox
Public Class frmTipps

    Private DocLoaded As Boolean = False
    Public URL As String
    Public Document As HtmlDocument
    Private _Timer As System.Windows.Forms.Timer

    Public Event DocumentLoaded(sender As Object, e As EventArgs)
    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()
        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu. 
        Me.WebBrowser1.ScriptErrorsSuppressed = True

    End Sub

    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        DocLoaded = True
        RaiseEvent DocumentLoaded(Me, EventArgs.Empty)
    End Sub
    Private Sub frmWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' An x position of -10000 puts the window far outside any screen, so it is shown but stays
        ' invisible.
        Location = New Point(-10000, 0)
    End Sub

    Private Sub frmWeb_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        WebBrowser1.Navigate(URL)

    End Sub


End Class
End Namespace
