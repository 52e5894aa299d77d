' Logs the final layout when the main form is first shown, and declares the WithEvents fields
' through which the form gets events from its application object, currency managers, edit control
' and view controls.
Imports System.Net.Mail
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraReports.UI
Imports IronPython.Hosting
Imports GARDALOR.Recht.FA.Core
Imports GARDALOR.Recht.FA.Core.Entities
Imports GARDALOR.Recht.FA.Core.Gebühren
Imports GARDALOR.Recht.FA.Core.Infrastruktur

Partial Public Class frmMain

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Überschreibt OnShown, um einen Protokollierungsschritt hinzuzufügen
    ''' </summary>
    ''' <param name="e"></param>
    Protected Overrides Sub OnShown(e As EventArgs)
        ' Calling the base first raises the Shown event, so its handlers finish before the log
        ' captures the layout.
        MyBase.OnShown(e)

        WizardLayoutLog.Protokolliere(Me, "Shown - Endzustand", "")

    End Sub

    ''' <summary>
    ''' With WithEvents, assigning a new instance moves any Handles subscriptions to that instance.
    ''' </summary>
    Private WithEvents _MainEditSuggested As ucEditBuchung

#Region "CurrencyManagers"

    ''' <summary>
    ''' Each CurrencyManager tracks the current row and position of its bound list.
    ''' </summary>
    Private WithEvents cmBuchungen As CurrencyManager
    Private WithEvents cmSuggestedPostings As CurrencyManager
    Private WithEvents _cmZinsaenderungen As CurrencyManager
    Private WithEvents _frmZinsaenderungen As frmZinsaenderungen

#End Region

    Private WithEvents _application As FaApplication

#Region "Views"

    Private WithEvents _viewJournal As ucViewJournal

    Private WithEvents _viewDocuments As ucViewDocuments

    Private WithEvents _viewAccountOverview As ucViewAccountOverview

    Private WithEvents _viewInterestExpiration As ucViewInterestExpiration

    Private WithEvents _viewRegularPostings As ucViewRegularPostings

#End Region

End Class
