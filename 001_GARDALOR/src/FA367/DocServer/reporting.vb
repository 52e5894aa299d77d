' Shared reporting point for the DocServer classes: ErrorMessage shows an error through
' Toolbox.Messaging.ShowError, and a shared Level value and a HadErrors flag are kept alongside
' it.
Imports System.IO

Namespace FA367.DocServer
Public Class reporting

    Private Shared _ReportFilename As String
    Private Shared _ErrorReportFile As String

    Private Shared _Report, _Errors As StreamWriter

    Private Shared _HadErrors As Boolean = False
    ''' <summary>
    ''' Starts at 1 and is only stored and returned here.
    ''' </summary>
    Private Shared _Level As Integer = 1

    Public Shared ReadOnly Property HadErrors() As Boolean
        Get
            Return _HadErrors
        End Get
    End Property

    Public Shared Property Level() As Integer
        Get
            Return _Level
        End Get
        Set(ByVal value As Integer)
            _Level = value
        End Set
    End Property

    Public Shared Function Initialize() As Boolean
        Return True
    End Function

    Public Shared Sub Close()
    End Sub

    Public Shared Sub Write(ByVal text As String)
    End Sub

    Public Shared Sub WriteError(ByVal text As String, ByVal ex As Exception)
    End Sub

    Public Shared Sub ErrorMessage(ByVal text As String, ByVal ex As Exception)
        Toolbox.Messaging.ShowError(text, "", ex, "")
    End Sub


End Class
End Namespace
