Imports DevExpress.XtraPdfViewer
Imports DevExpress.XtraSpreadsheet
Imports Newtonsoft.Json.Linq
Imports GARDALOR.Common
Imports GARDALOR.Common.CommonControlsImportExport
Imports GARDALOR.Common.FrameworkEnums
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.DocServer.Mustache.Mustache
Imports GARDALOR.FA367.DocServer.PdfExport
Imports GARDALOR.Recht.[Shared].Common
Imports GARDALOR.Recht.Api.Models

Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    'Wird vom Windows Form-Designer benötigt.

    Private WithEvents _BW As New System.ComponentModel.BackgroundWorker

    ''' <summary>
    ''' Because this is WithEvents, assigning another session moves any Handles clauses to it, and
    ''' assigning Nothing detaches them.
    ''' </summary>
    Private WithEvents _OpenedSession As DocServer.Session = Nothing

    'Hierüber wird gesteuert ob die Zählsatz-Zellen neu summiert werden müssen oder nicht
    Private _cacheRefreshInProgress As Integer = 0

    Private _initializing As Boolean = False

    Private _SummariesCreated As Boolean = False
    Private Property CreateSummaries As Boolean = True

    Private _CurrentFilter As FilterValueEnum = FilterValueEnum.None

    Private _NewFilename As String = ""

    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    'UserControl überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base control is always disposed, even if disposing the
        ' component list throws.
        Try
            ' When disposing is False, only the base cleanup runs and the component list is left
            ' alone.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
