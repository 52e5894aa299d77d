''' <summary>
''' Holds the string values that identify kinds of product variations, such as setup, update, data,
''' documentation, video, redirect, advertising, tips, menu entries, templates and examples, so
''' comparisons use one spelling.
''' </summary>
Public Class api_constants

    Public Const VARIATION_TYPE_SETUP As String = "SETUP"
    Public Const VARIATION_TYPE_UPDATE As String = "UPDATE"
    Public Const VARIATION_TYPE_DATA As String = "DATA"
    Public Const VARIATION_TYPE_DOCU As String = "DOCUMENTATION"
    Public Const VARIATION_TYPE_VIDEO As String = "VIDEO"
    Public Const VARIATION_TYPE_REDIR As String = "REDIRECT"
    Public Const VARIATION_TYPE_ADV As String = "ADVERTISE"
    Public Const VARIATION_TYPE_TIPPS As String = "TIPPS+TRICKS"
    Public Const VARIATION_TYPE_MENU_LINK As String = "MENU-LINK"
    Public Const VARIATION_TYPE_MENU_TITLE As String = "MENU-TITLE"
    Public Const VARIATION_TYPE_TEMPLATE As String = "TEMPLATE"
    Public Const VARIATION_TYPE_EXAMPLE As String = "EXAMPLE"

End Class
