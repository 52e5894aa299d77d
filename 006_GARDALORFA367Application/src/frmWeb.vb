''' <summary>
''' Form that moves itself off-screen when it loads, navigates to URL once shown, and raises
''' DocumentLoaded on each DocumentCompleted, with script errors suppressed. Callers must set URL
''' before showing the form and handle DocumentLoaded to read the page.
''' </summary>
Public Class frmWeb
    Private DocLoaded As Boolean = False
    Public URL As String
    Public Document As HtmlDocument
    Public Event DocumentLoaded(ByVal sender As Object, ByVal e As EventArgs)
    Private _Timer As Timer
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        WebBrowser1.ScriptErrorsSuppressed = True
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        DocLoaded = True
        RaiseEvent DocumentLoaded(Me, EventArgs.Empty)
    End Sub

    Private Sub frmWeb_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Location = New Point(-10000, 0)
    End Sub

    Private Sub frmWeb_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        WebBrowser1.Navigate(URL)
        My.Application.DoEvents()
    End Sub
End Class
