' Loads a web page in an invisible form. Load moves the window off screen, Shown starts navigation
' to the public URL field, and DocumentCompleted sets DocLoaded and raises DocumentLoaded. URL
' must be set before Show, because navigation starts only in the Shown handler.
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Windows.Forms.VisualStyles.VisualStyleElement.Window
Imports System.Windows.Forms.AxHost

Namespace FA367.Toolbox
Public Class frmWeb

    Private DocLoaded As Boolean = False
    Public URL As String
    Public Document As System.Windows.Forms.HtmlDocument
    Private _Timer As System.Windows.Forms.Timer

    Public Event DocumentLoaded(sender As Object, e As EventArgs)
    ''' <summary>
    ''' Script errors are suppressed so that faulty page scripts raise no error dialogs while the
    ''' page loads.
    ''' </summary>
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
        Location = New Point(-10000, 0)
    End Sub

    Private Sub frmWeb_Shown(sender As Object, e As EventArgs) Handles MyBase.Shown
        WebBrowser1.Navigate(URL)

    End Sub

End Class
End Namespace
