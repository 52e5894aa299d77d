' Declares the main window's controls and ties its view area, info area and menus to the session's
' active document. When the application opens or closes a document, LoadData runs. SetDisplayMode
' then shows exactly one view in the main splitter's first panel. It collapses the header and info
' areas from the mode and the stored hidden flags, then refreshes which menus are enabled.
' ShowInfos writes _infosAusgeblendet, which SetDisplayMode reads on every later mode change, so a
' hidden info area stays hidden. AddBuchung turns suggested postings into DataTable rows that keep
' the posting object itself.
Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports GARDALOR.Documents
Imports GARDALOR.FA367.EzbImport
Imports GARDALOR.FA367.Excel
Imports GARDALOR.FA367.DocServer
Imports DevExpress.Utils


<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that Handles clauses in the form's code can attach event handlers to
    ''' these controls and menu items.
    ''' </summary>
    Friend WithEvents MenuHilfeObneTixEDVBeratungImInternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnImportSuggestions As Button
    Friend WithEvents DataGridViewSuggestedPostings As DataGridView
    Friend WithEvents Label2 As Label
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label4 As Label
    Friend WithEvents UcViewRegularPostings1 As ucViewRegularPostings
    Friend WithEvents UcViewInterestExpiration1 As ucViewInterestExpiration
    Friend WithEvents UcViewAccountOverview1 As ucViewAccountOverview
    Friend WithEvents UcViewJournal1 As ucViewJournal
    Friend WithEvents PanelKopfDaten As Panel
    Friend WithEvents Label18 As Label
    Friend WithEvents Label17 As Label
    Friend WithEvents Label12 As Label
    Friend WithEvents Label15 As Label
    Friend WithEvents Label10 As Label
    Friend WithEvents Label8 As Label
    Friend WithEvents Label6 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents StatusStrip1 As StatusStrip
    Friend WithEvents StatusLabelConnect As ToolStripStatusLabel
    Friend WithEvents StatusLabelUser As ToolStripStatusLabel
    Friend WithEvents StatusLabelFullname As ToolStripStatusLabel
    Friend WithEvents StatusLabelUserID As ToolStripStatusLabel
    Friend WithEvents StatusLabelConfig As ToolStripStatusLabel
    Friend WithEvents StatusLabelDebugInfo As ToolStripStatusLabel
    Friend WithEvents StatusLabelDebugInfo2 As ToolStripStatusLabel
    Friend WithEvents StatusLabelDebugInfo3 As ToolStripStatusLabel
    Friend WithEvents StatusLabelConfigFile As ToolStripStatusLabel
    Friend WithEvents MenuDateiOrgAniceToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuDateiOrgAniceForderungsaufstellungDesAktuellenBeteiligtenÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuDateiOrgAniceForderungsaufstellungZumAktuellenBeteiligtenSpeichernToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem20 As ToolStripSeparator
    Friend WithEvents MenuDateiOrgAniceAktuellerBeteiligterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem19 As ToolStripSeparator
    Friend WithEvents AktuelleForderungsaufstellungZusammenführenMitFADesBeteiligtenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem13 As ToolStripSeparator
    Friend WithEvents StatusLabelEzbFile As ToolStripStatusLabel
    Friend WithEvents btnDeleteSuggestions As Button
    Friend WithEvents ToolTip1 As ToolTip
    Friend WithEvents KopieSpeichernUnterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TrennStrich2ToolStripMenuItem As ToolStripSeparator
    Friend WithEvents NeuberechnenDebuggingToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuDateiZuletztGeöffnetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU3ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU4ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU5ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU6ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU7ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU8ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MRU9ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MenuAnsichtZinsverjährungKostenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtAktenzeichen As TextBox
    Friend WithEvents txtHauptforderung As TextBox
    Friend WithEvents txtGläubiger As TextBox
    Friend WithEvents txtSchuldner As TextBox
    Friend WithEvents txtInSachen As TextBox
    Friend WithEvents txtZinstage As TextBox
    Friend WithEvents txtZinssatzFestgKosten As TextBox
    Friend WithEvents txtZinssatzHF As TextBox
    Friend WithEvents StatusLabelDate As ToolStripStatusLabel
    Friend WithEvents ToolStripMenuItem22 As ToolStripSeparator
    Friend WithEvents ListeLöscheToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents btnSelectNone As Button
    Friend WithEvents btnSelectAll As Button
    Friend WithEvents DruckenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AnwaltsdatenSpeicherortToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FernwartungStartenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BasiszinssätzeImInternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ForderungsaufstellungAlsHTMLExportierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents LizenznummerEintragenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SupportmailSchreibenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinssätzeNach247ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents TeamviewerQuickSupportLadenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TeamviewerImInternetToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AktuelleForderungsaufstellungAnonymisiertAnSupportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents KonfigurationToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinstagGrundeinstellungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DownloadseiteImInternetÖffnenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WeitereVollversionBestellenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OptionenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BuchungenImportierenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlleBuchungenLöschenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CSVToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CSVFormatspeziellerImportToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BuchungstexteUndImportfilterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents StapelÄnderungenToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinstageAct360ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZinstageAct365ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CSVDateiToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WiedervorlageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents WVLDatumToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripTextBoxWVL As ToolStripTextBox
    Friend WithEvents HFÜberBasiszins9ProzentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents FKÜberBasiszins9ProzentToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents txtObjekt As TextBox
    Friend WithEvents txtMieternummer As TextBox
    Friend WithEvents txtVertragsnummer As TextBox
    Friend WithEvents lblMieternummer As Label
    Friend WithEvents lblVertragsNummer As Label
    Friend WithEvents lblObjekt As Label
    Friend WithEvents VerzinsungstagToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TagDerZahlungToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents TagDerFälligkeitToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents VorlagenEMailsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem36 As ToolStripSeparator
    Friend WithEvents AuswahllistenToolStripMenuItem As ToolStripMenuItem

#Region "Events / Deletegates"

    ''' <summary>
    ''' Win32 call that brings the window with the given handle to the foreground; it returns False
    ''' when Windows refuses the request.
    ''' </summary>
    Private Declare Function SetForegroundWindow Lib "user32.dll" (ByVal hWnd As IntPtr) As Boolean

#End Region


#Region "Online Suggested Postings"
    ''' <summary>
    ''' Created with the form, so it exists before any rows arrive. AddBuchung addresses columns by
    ''' name, so any table passed to it needs the columns Übernehmen, Datum, PostingType, Betrag,
    ''' Bezeichnung, Verzinsung, Zinssatz, ForderungZahlung, Kosten, ID and Posting. A missing
    ''' column makes the assignment throw.
    ''' </summary>
    Private dtSuggestedPostings As New DataTable
    Private dvSuggestedPostings As DataView

    ''' <summary>
    ''' Appends one suggested posting as a row of dt; Übernehmen starts as SetSelected.
    ''' </summary>
    Private Sub AddBuchung(ByVal p As JournalPosting, ByVal dt As DataTable, ByVal SetSelected As Boolean)
        ' NewRow gives a detached row with the table's schema; it only joins the table when
        ' Rows.Add runs at the end.
        Dim DR As DataRow = dt.NewRow
        With p
            DR("Übernehmen") = SetSelected
            DR("Datum") = .Date
            DR("PostingType") = PostingEnums.PostingTypeDisplay(.PostingType)
            DR("Betrag") = Display.FormatDec(.Amount, False, False)
            DR("Bezeichnung") = .Text
            ' Only interest-bearing postings and debits get rate columns; for all other postings
            ' Verzinsung and Zinssatz stay DBNull, so the grid shows them blank.
            If .IsInterested Or .PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit Then
                DR("Verzinsung") = .InterestRateDisplay(True)
                ' The absolute rate is based on the base rate in force on the posting's own date.
                ' A posting dated after a base-rate change therefore shows the new rate, and one
                ' dated before shows the old rate.
                DR("Zinssatz") = .GetAbsoluteRateDisplay(InterestManager.GetBaseRateAt(.Date, .document), False)
            End If
            DR("ForderungZahlung") = Display.AmountDebitPaymentDisplay(p)
            DR("Kosten") = Display.BetragKostenDisplay(p)
            DR("ID") = .ID
            ' Stores the JournalPosting object itself, so a row leads straight back to its posting
            ' without a lookup by ID. The Posting column's DataType must accept that object.
            DR("Posting") = p
        End With
        dt.Rows.Add(DR)
    End Sub

    Private _focussedContol As System.Windows.Forms.Control
    Private _interestManager As DocServer.InterestManager


    Private _splitterObenSplitPosition As Integer
    Private _splitterObenPanel2Collapsed As Boolean


    Private _applyingMainLayout As Boolean

    Private _settingGläubiger As Boolean
    Private _settingInterests As Boolean

#End Region

#Region "Private Member"

    Private _tt As System.Windows.Forms.ToolTip

#End Region


    ''' <summary>
    ''' Subscribers receive the file folder as a plain string; the event's type is the delegate
    ''' declared just below, which VB allows after its use.
    ''' </summary>
    Public Event AktePfadSelected As AktePfadSelectedEventHandler
    Public Delegate Sub AktePfadSelectedEventHandler(ByVal AktePfad As String)

#Region "    --- DisplayMode"

    ''' <summary>
    ''' Holds the last mode passed to SetDisplayMode.
    ''' </summary>
    Private _DisplayMode As DisplayMode

    ''' <summary>
    ''' Shows the view for the mode in the view area; without a document (None) the start panel,
    ''' or the file list once it is loaded, shows and the header and info area are collapsed.
    ''' </summary>
    Friend Sub SetDisplayMode(ByVal mode As DisplayMode)
        _DisplayMode = mode
        ' This is the fallback view for modes no case matches, such as None: PanelNewPremium when
        ' its Cache is set, otherwise PanelNewStandard. The CType gives both branches of If one
        ' result type, Control.
        Dim view As Control = If(PanelNewPremium.Cache Is Nothing, CType(PanelNewStandard, Control), PanelNewPremium)
        Select Case mode
            Case DisplayMode.Journal, DisplayMode.DocumentsView
                view = UcViewJournal1
            Case DisplayMode.AccountOverview, DisplayMode.SingleAccount
                view = UcViewAccountOverview1
            Case DisplayMode.ExpirationInterestHF, DisplayMode.ExpirationInterestCosts
                view = UcViewInterestExpiration1
                ' Both expiration modes share one control; ShowGroup gets True for the costs mode
                ' and False for the main-claim mode.
                UcViewInterestExpiration1.ShowGroup(mode = DisplayMode.ExpirationInterestCosts)
            Case DisplayMode.RegularPostings, DisplayMode.PaymentPlan
                view = UcViewRegularPostings1
        End Select
        ' Every control in the panel except the chosen view is hidden. For SingleAccount, only
        ' UcViewAccountOverview1 stays visible. A control placed in this panel that is not one of
        ' the views would end up hidden as well.
        For Each c As Control In SplitContainerMain.Panel1.Controls
            c.Visible = c Is view
        Next
        ' Example: mode Journal with _kopfdatenAusgeblendet False shows the header, while mode
        ' None collapses it whatever the flag says.
        SplitContainerAlles.Panel1Collapsed = (mode = DisplayMode.None) OrElse _kopfdatenAusgeblendet
        SplitContainerMain.Panel2Collapsed = (mode = DisplayMode.None) OrElse _infosAusgeblendet
        ' Runs after the collapse above and clears _infosAusgeblendet through ShowInfos. The
        ' documents view therefore always opens the lower area, and later modes find it open.
        If mode = DisplayMode.DocumentsView Then ShowInfos(True, True)
        ' Menu enabling is refreshed last, after the view has changed.
        setMenuItemsEnabled()
    End Sub

    ''' <summary>
    ''' Shows or hides the lower area: the infos (suggested postings and memo) and the linked
    ''' documents. With both False the area is collapsed.
    ''' </summary>
    Friend Sub ShowInfos(ByVal Infos As Boolean, ByVal Documents As Boolean)
        ' Stored so that SetDisplayMode keeps the area collapsed across later mode changes.
        _infosAusgeblendet = Not (Infos Or Documents)
        SplitContainerMain.Panel2Collapsed = _infosAusgeblendet
        ' With both False the inner splitter is left untouched, because a SplitContainer cannot
        ' have both panels collapsed at once. Only the outer panel is collapsed.
        If Infos Or Documents Then
            SplitContainerInfoDocuments.Panel1Collapsed = Not Infos
            SplitContainerInfoDocuments.Panel2Collapsed = Not Documents
        End If
        ' The menu checkmarks mirror the arguments, so the View menu always shows the state last
        ' set here.
        MenuAnsichtInfosToolStripMenuItem.Checked = Infos
        MenuAnsichtDokumenteToolStripMenuItem.Checked = Documents
    End Sub

#End Region

    ''' <summary>
    ''' The main window follows the document the application opened or closed.
    ''' </summary>
    Private Sub _application_DocumentOpenedClosed() Handles _application.DocumentOpened, _application.DocumentClosed
        ' One handler serves both events, because LoadData builds the window from whatever
        ' document is active, including none.
        LoadData()
    End Sub

    ''' <summary>
    ''' Menus that work on a document are enabled only while one is open; EnableMenuItem further
    ''' limits the Buchungen items to the views that allow them.
    ''' </summary>
    Private Sub setMenuItemsEnabled()
        ' False when there is no session or no active document; AndAlso keeps ActiveDocument from
        ' being read on a null session.
        Dim docOpen As Boolean = _session IsNot Nothing AndAlso _session.ActiveDocument IsNot Nothing
        EnableMenuItem(MenuBuchungenToolStripMenuItem, docOpen)
        EnableMenuItem(MenuDatenToolStripMenuItem, docOpen)
        ' Each item in this array is enabled only with an open document; a new item that needs a
        ' document has to be added here.
        For Each tsi As ToolStripItem In New ToolStripItem() {MenuDateiSpeichernToolStripMenuItem, MenuDateiSpeichernUnterToolStripMenuItem, KopieSpeichernUnterToolStripMenuItem,
                AnonymisierteKopieDerForderungsaufstellungSpeichernUnterToolStripMenuItem, MenuDateiExportierenToolStripMenuItem, MenuDruckPdfToolStripMenuItem, DruckenToolStripMenuItem, MenuDateiSchließenToolStripMenuItem}
            tsi.Enabled = docOpen
        Next
    End Sub

    ''' <summary>
    ''' Shows the folder of the file (Kopfdaten.AktePfad) of the active document.
    ''' </summary>
    Private Sub ShowAktePfad()
        ' Stays empty when no document is active, which clears both the link and the menu text.
        ' _session itself must already be set, because it is read without a null check.
        Dim pfad As String = ""
        If _session.ActiveDocument IsNot Nothing Then pfad = _session.ActiveDocument.Head.AktePfad
        LinkAktePfad.Text = pfad
        AktePfadToolStripMenuItem.Text = pfad
    End Sub

    ''' <summary>
    ''' Shows in the status line whether a change of the base rate is due that the rate table does
    ''' not hold yet.
    ''' </summary>
    Private Sub checkEzbInterestChangeOverdue()
        ' Red text marks a rate table that lags behind a due base-rate change; otherwise the text
        ' shows in the normal control color.
        If InterestManager.IsInterestRateChangeOverdue() Then
            StatusLabelEzbFile.Text = "Basiszinssätze nicht aktuell"
            StatusLabelEzbFile.ForeColor = Color.Red
        Else
            StatusLabelEzbFile.Text = "Basiszinssätze aktuell"
            StatusLabelEzbFile.ForeColor = SystemColors.ControlText
        End If
    End Sub

    ''' <summary>
    ''' A creditor with both name lines blank counts as unset and gets the session's default
    ''' creditor, as in the new-file wizard.
    ''' </summary>
    Private Sub CheckGläubiger(ByVal Gläubiger As Adresse)
        ' Trim makes whitespace-only names count as blank, so Name "  " with Name2 "" gets the
        ' default creditor. Both name lines must be non-null, because Trim is called on each.
        If Gläubiger.Name.Trim = "" And Gläubiger.Name2.Trim = "" Then
            _session.LoadDefaultGlaeubiger(Gläubiger)
        End If
    End Sub

    Private _CDSTART As Boolean
    Private _CmsOpeneing As Boolean
    Private _InitializeMenu As Boolean

End Class
