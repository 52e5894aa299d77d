' Binds the main window to the application object and its session, and runs the command-line
' batch. The constructor creates the application and publishes it and its session through
' My.Application. It then initializes the view controls before the first display mode is set.
' SetVisibleCore decides visibility from the silent flag, runs the command-line actions and ends a
' silent run. Recalculation, header fields, the suggested-postings grid and the status bar all
' read the session's active document; most of them return early or clear their fields when there
' is none. EnableMenuItem walks menu trees recursively and gates posting entries by display mode
' and item tag.
Option Strict Off
Option Explicit On

Imports GARDALOR.Recht.DocServer
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.Toolbox

Partial Public Class frmMain
       Inherits System.Windows.Forms.Form

#Region "Events"

#End Region

#Region "Members"

       ''' <summary>
       ''' Declared WithEvents so the form can handle events the session raises; the constructor
       ''' sets it to the same object as _application.Session.
       ''' </summary>
       Private WithEvents _session As Session

#End Region

#Region "Properties"

       Public Property OrgConvert As Boolean = False

#End Region

#Region "Constructor"

       Public Sub New()
           InitializeComponent()
           DownloadseiteImInternetÖffnenToolStripMenuItem.Text = "Downloadseite im Internet öffnen (" & FA367.Toolbox.globals.DownloadsURL & ")"
           ' The application is created first because the session, the My.Application entries and
           ' every view below take it from here.
           _application = New FaApplication(Me)
           _session = _application.Session
           ' Code outside the form reaches the same application and session through
           ' My.Application, so both must be set before any view is initialized.
           My.Application.FaApplication = _application
           My.Application.Session = _session
           ' The views get the application before SetDisplayMode runs, so the first mode switch
           ' finds them ready.
           PanelNewStandard.Initialize()
           UcViewJournal1.Initialize(_application)
           UcViewDocuments1.Initialize(_application)
           UcViewRegularPostings1.Initialize(_application)
           UcViewInterestExpiration1.Initialize(_application)
           UcViewAccountOverview1.Initialize(_application)
           SetDisplayMode(DisplayMode.None)
       End Sub

       ''' <summary>
       ''' A base rate published since the last start is taken over first, so the status line
       ''' shows whether the rates are current. A Forderungsmanager licence starts with the file
       ''' list instead of the start panel.
       ''' </summary>
       Private Sub frmMain_Load(sender As Object, e As EventArgs) Handles Me.Load
           InterestManager.LoadPartsIfNecessary()
           ' Both the licence type and the CheckDemo check for the file list must hold; otherwise
           ' the form keeps the start panel.
           If My.Application.License.LicenseType = Recht.Api.LicenseCheck.LicenseTypeEnum.SKFM367 AndAlso My.Application.CheckDemo(My.MyApplication.CheckTypeEnum.FileList) Then
               PanelNewPremium.ShowList()
               SetDisplayMode(DisplayMode.None)
           End If
           ' LoadStatus runs in both cases and after the base rates are loaded, so its overdue
           ' check sees the current rates.
           LoadStatus()
       End Sub

#End Region

#Region "Functions"

       ''' <summary>
       ''' Runs on each visibility change, and is the point where the command line is processed.
       ''' </summary>
       Protected Overrides Sub SetVisibleCore(ByVal value As Boolean)
           ' The requested value is ignored: the form is visible exactly when the run is not
           ' silent, whatever the caller asked for.
           value = Not My.Application.Silent
           ' The handle is created even when the form stays hidden, so the window exists before
           ' the command-line actions below run against it.
           If Not Me.IsHandleCreated Then
               CreateHandle()
           End If
           MyBase.SetVisibleCore(value)

           ' The help text only goes to the console; it does not stop the command-line actions
           ' that follow.
           If My.Application.Action_Help Then
               Dim helpText As String = ""
               helpText &= "*************************************************************************************" & vbCrLf
               helpText &= My.Application.Info.Title & " - " & My.Application.Info.Copyright & vbCrLf
               helpText &= "*************************************************************************************" & vbCrLf
               helpText &= "Aufruf:" & vbCrLf
               helpText &= My.Application.Info.AssemblyName & ".exe [-h[elp]] | [/?] " & vbCrLf
               helpText &= My.Application.Info.AssemblyName & ".exe <Dateiname.367> [-merge '<Dateiname.367>'][-import '<Dateiname.csv>'][-posting '<Buchungszeile>'][-saveas '<Dateiname.367>'][-export '<dateiname.csv>'][-printpdf '<dateiname.pdf>' [/<config.ini>]]" & vbCrLf
               helpText &= "Die Reihenfolge der optionalen Parameter ist unerheblich." & vbCrLf
               helpText &= "Zur Nutzung der Parameter benötigen Sie eine Lizenz mindestens der Edition Professional Plus (Forderungsmanager)." & vbCrLf
               helpText &= vbCrLf
               helpText &= "-posting <Buchungszeile>: " & vbCrLf
               helpText &= "-posting 'Forderung, <datum>, <Betrag> [, <Verzinsung>][, ""<Buchungstext>""']" & vbCrLf
               helpText &= "-posting 'Kosten, <datum>, <Betrag>, ""<Buchungstext>""'" & vbCrLf
               helpText &= "-posting 'FestgesetzteKosten, <datum>, <Betrag>[, <Verzinsung> [, ""<Buchungstext>""']" & vbCrLf
               helpText &= "-posting 'Zahlung, <datum>, <Betrag> [, ""<Buchungstext>""']" & vbCrLf
               helpText &= "-posting 'ZahlungHF, <datum>, <Betrag> [, ""<Buchungstext>""']" & vbCrLf
               helpText &= "-posting 'ZinsänderungHF, <datum>, <Verzinsung>'" & vbCrLf
               helpText &= "-posting 'ZinsänderungKosten, <datum>, <Verzinsung>'" & vbCrLf & vbCrLf
               helpText &= "Beispiele für Buchungszeilen:" & vbCrLf
               helpText &= "-posting 'Forderung, 01.02.2021, 251.70, 8.00%üB, ""Rechnung vom 07.01.""'" & vbCrLf
               helpText &= "-posting 'Forderung, 07.02.2021, 233.93'" & vbCrLf
               helpText &= "-posting 'Zahlung, 07.07.2021, 1000.70, ""Zahlung""'" & vbCrLf
               helpText &= "-posting 'Zahlung, 08.08.2021, 2000.00'" & vbCrLf
               helpText &= "-posting 'ZahlungHF, 09.03.2021, 511.00'" & vbCrLf
               helpText &= "-posting 'Kosten, 09.03.2021, 511.00, ""Anwaltskosten""'" & vbCrLf
               helpText &= "-posting 'FestgesetzteKosten, 10.04.2021, 15.00, ""EMA-Auskunft""'" & vbCrLf
               Console.WriteLine(helpText)
           End If

           RunCommandLine()

           ' End stops the process at once, so a silent run exits right after its batch actions
           ' without any further form events.
           If My.Application.Silent Then
               End
           End If
       End Sub

       ''' <summary>
       ''' The statement file the command line names is opened first. The batch actions work on
       ''' it and leave it saved: under the -saveas name, else in its own file when it changed.
       ''' </summary>
       Friend Sub RunCommandLine()
           ' An already active document is kept, and the command-line file is opened only when
           ' nothing is open yet.
           If My.Application.Action_File <> "" AndAlso My.Application.Session.ActiveDocument Is Nothing Then
               _application.OpenFile(My.Application.Action_File, FaApplication.openMergeEnum.Open)
           End If
           ' If opening failed or no file was named, no action below runs at all.
           If My.Application.Session.ActiveDocument IsNot Nothing Then
               ' Each error is written to the console and the remaining actions still run. For
               ' example, a missing merge file is reported and the import or posting still goes
               ' ahead.
               If My.Application.Action_Merge Then
                   If My.Application.Action_MergeFile <> "" Then
                       If Not IO.File.Exists(My.Application.Action_MergeFile) Then
                           Console.WriteLine("Fehler: Die Datei '" & My.Application.Action_MergeFile & "' ist nicht vorhanden.")
                       Else
                           _application.OpenFile(My.Application.Action_MergeFile, FaApplication.openMergeEnum.Merge)
                       End If
                   Else
                       Console.WriteLine("Fehler: Der Befehl Merge braucht eine vorhandene Datei als folgenden Parameter, Bsp: qualalia.exe -merge '<dateiname>'")
                   End If
               End If
               If My.Application.Action_Import Then
                   ' The import file is passed on without an existence check here, unlike the
                   ' merge file.
                   _session.ImportCSV(My.Application.Action_ImportFile)
               End If
               If My.Application.Action_DoPosting Then
                   Try
                       ' A malformed posting line is reported on the console with the exception
                       ' text, and the run goes on to saving.
                       AddPostingLine(My.Application.Action_Posting)
                   Catch ex As Exception
                       Console.WriteLine("Fehler: Die Buchungszeile '" & My.Application.Action_Posting & "' ist fehlerhaft: " & ex.Message)
                   End Try
               End If
               ' Merge, import and posting all happen before this save, so the saved file contains
               ' them. Plain FileSave is used only when one of them changed the document.
               If My.Application.Action_SaveAs Then
                   _application.Write(My.Application.Action_SaveAsFile, True)
               ElseIf My.Application.Action_Merge Or My.Application.Action_Import Or My.Application.Action_DoPosting Then
                   _application.FileSave()
               End If
               ' Export and PDF printing come after saving, and run even when nothing was changed.
               If My.Application.Action_Export Then
                   ExportCsv(My.Application.Action_ExportFile)
               End If
               If My.Application.Action_PrintPDF Then
                   PrintPdf(My.Application.Action_PrintPDFFile)
               End If
           End If
       End Sub

       ''' <summary>
       ''' Starts a process for the given path; a failure is shown in a message box instead of being
       ''' thrown to the caller.
       ''' </summary>
       Private Sub CallFile(ByVal filename As String)
           With New Process
               .StartInfo.FileName = filename
               ' Where no program opens it (Mono opens no folder or document), the user is told.
               Try
                   .Start()
               Catch ex As Exception
                   MsgBox("Die Datei bzw. der Ordner '" & filename & "' konnte nicht geöffnet werden! " & vbCrLf & ex.Message)
               End Try
           End With
       End Sub

       ''' <summary>
       ''' Shows at most one reminder a year when the first posting on the cost-interest or
       ''' main-interest account is at least Configuration.InterestExpiringYears years old.
       ''' </summary>
       Private Sub CheckInterestExpriation()
           Dim bAutoShow As Boolean = False
           If _session.ActiveDocument Is Nothing Then
               Exit Sub
           End If

           ' A reminder already recorded in the current calendar year ends the check here.
           If _session.ActiveDocument.LastInterestExpriationMessage IsNot Nothing Then
               If Year(_session.ActiveDocument.LastInterestExpriationMessage) = Year(Today()) Then
                   Exit Sub
               End If
           End If

           With _application.Session.ActiveDocument.AccountManager
               Dim ag2 As AccountGroup = .GetAccountGroup(AccountGroup.AccountGroupEnum.CostInterest)
               Dim ag4 As AccountGroup = .GetAccountGroup(AccountGroup.AccountGroupEnum.MainDebitInterest)

               Dim accs As New List(Of Account)

               ' Any exception in this block is swallowed, so a missing group or account only
               ' means this group does not trigger the reminder.
               Try
                   If ag2.GetFirstAccount IsNot Nothing Then
                       If ag2.GetFirstAccount.AccountPostings IsNot Nothing AndAlso ag2.GetFirstAccount.AccountPostings.Count > 0 Then
                           Dim lp As AccountPosting = ag2.GetFirstAccount.AccountPostings(0)
                           ' DateDiff by year counts year boundaries crossed, not full years: a
                           ' posting on 31.12.2020 checked on 01.01.2023 gives 3. The week
                           ' arguments have no effect for DateInterval.Year.
                           Dim DifftotalYears As Int32 = DateDiff(DateInterval.Year, lp.Date, Today(), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                           If DifftotalYears >= Configuration.InterestExpiringYears Then
                               bAutoShow = True
                           End If
                       End If
                   End If
               Catch ex As Exception

               End Try
               Try
                   If ag4.GetFirstAccount IsNot Nothing Then
                       ' Here the posting list is indexed without a count check; an empty list
                       ' throws, the Catch swallows it, and bAutoShow stays as it was.
                       Dim lp As AccountPosting = ag4.GetFirstAccount.AccountPostings(0)
                       Dim DifftotalYears As Int32 = DateDiff(DateInterval.Year, lp.Date, Today(), FirstDayOfWeek.Sunday, FirstWeekOfYear.Jan1)
                       If DifftotalYears >= Configuration.InterestExpiringYears Then
                           bAutoShow = True
                       End If
                   End If

               Catch ex As Exception

               End Try
           End With

           ' Meldung kommt nur 1 x im Jahr

           If bAutoShow Then
               Dim frm As New frmMsgBoxShowAgain
               ' A Zinsverjährung posting dated in the current year also keeps the dialog from
               ' appearing.
               Dim lpostingHF As JournalPosting = _application.Session.ActiveDocument.FindLastBuchungOf(PostingEnums.PostingTypeEnum.Zinsverjährung)
               If lpostingHF Is Nothing OrElse Year(lpostingHF.Date) < Year(Today) Then
                   frm.lblTitle.Text = "Mögliche Zinsverjährung erkannt"
                   frm.lblText.Text = "Die aktuelle Forderungsaufstellung enthält möglicherweise verjährte Zinsen. Zum Prüfen der Zinsen verwenden Sie bitte den Menüpunkt " & vbCrLf &
                       "Ansicht - 'Zinsverjährung HF' und/oder 'Zinsverjährung Kosten'. " & vbCrLf &
                       "Soll das Programm nun zur Ansicht Zinsverjährung HF wechseln?"
                   frm.ShowDialog()
                   ' Today's date is stored only when the user clears the show-again box; the year
                   ' check at the top then suppresses the reminder until the next calendar year.
                   If frm.chkShowAgain.Checked = False Then
                       _session.ActiveDocument.LastInterestExpriationMessage = Today
                   End If
                   ' Answering Yes switches straight to the main-claim expiration view.
                   If frm.DialogResult = DialogResult.Yes Then
                       SetDisplayMode(DisplayMode.ExpirationInterestHF)
                   End If

               End If
           End If
       End Sub

       ''' <summary>
       ''' Recomputes the account balances of the active document from its journal, then reloads the
       ''' document into the session and the menus.
       ''' </summary>
       Private Sub Neuberechnen(Optional DoSort As Boolean = False, Optional DeleteTemporaryPosting As Boolean = False)
           Dim fa As Document

           ' Any missing piece makes the method return silently with nothing recomputed.
           If _session Is Nothing Then Exit Sub
           If _session.ActiveDocument Is Nothing Then Exit Sub
           If _session.ActiveDocument.Journal Is Nothing Then Exit Sub
           If _session.ActiveDocument.AccountManager Is Nothing Then Exit Sub

           fa = _session.ActiveDocument

           If DeleteTemporaryPosting Then
               ' Temporary items are removed before references are resolved, so resolving and
               ' processing only see the remaining postings.
               fa.Journal.RemoveTemporaryItems()
           End If
           fa.Journal.ResolveReferences(fa)
           If DoSort Then
               fa.Journal.Sort()
           End If
           ' ProcessSortedJournal gets the journal as it stands, sorted only when DoSort was
           ' passed.
           fa.AccountManager.ProcessSortedJournal(fa.Journal, fa.RegularPostings)
           ' The recalculated document is loaded into the session again, and after that the menus
           ' are re-enabled and the application is told the document is open.
           _session.LoadDocument(fa, True)
           setMenuItemsEnabled()

           ' "Is Nothing = False" is the same test as IsNot Nothing.
           If _application Is Nothing = False Then
               _application.DocOpened(_session.ActiveDocument)
           End If

       End Sub

       Private Sub displayHeaderData(ByVal head367 As Kopfdaten)
           ' Nothing clears all eleven header fields, which is how LoadData empties the form when
           ' no document is active.
           If head367 Is Nothing Then
               txtInSachen.Text = ""
               txtAktenzeichen.Text = ""
               txtGläubiger.Text = ""
               txtHauptforderung.Text = ""
               txtSchuldner.Text = ""
               txtZinstage.Text = ""
               txtZinssatzHF.Text = ""
               txtZinssatzFestgKosten.Text = ""
               txtObjekt.Text = ""
               txtMieternummer.Text = ""
               txtVertragsnummer.Text = ""

           Else
               With head367
                   txtInSachen.Text = .InSachen
                   txtAktenzeichen.Text = .Aktenzeichen
                   txtGläubiger.Text = .Gläubiger.DisplayName
                   ' Format follows the current culture; with German settings 1234.5 shows as
                   ' "1.234,50 €".
                   txtHauptforderung.Text = Format(.Hauptforderung.Amount, "#,##0.00 €")
                   ' Only the first debtor is shown, and First() throws when the debtor list is
                   ' empty.
                   txtSchuldner.Text = .Schuldnerliste.First().DisplayName
                   txtZinstage.Text = .ZinsMethodeDisplay(False)
                   txtZinssatzHF.Text = .Hauptforderung.InterestRateLongDisplay(False)
                   txtZinssatzFestgKosten.Text = .festgesetzteKosten.InterestRateLongDisplay(False)
                   txtObjekt.Text = .Objekt
                   txtMieternummer.Text = .Mieternummer
                   txtVertragsnummer.Text = .VertragsNummer

                   'Aktepfad aus fa367 anzeigen
                   ShowAktePfad()

               End With
           End If
       End Sub

       ''' <summary>
       ''' True edits the debtor list, False edits the creditor.
       ''' </summary>
       Private Sub EditAdresse(ByVal Schuldner As Boolean)
           Dim frm As frmAdresse
           If Schuldner Then
               frm = New frmAdresse(_application.Session.ActiveDocument.Head.SchuldnerListe)
               frm.lblAdresse.Text = "Adresse des Schuldners bearbeiten/erfassen"
           Else
               ' With the private licence the creditor cannot be edited at all, and the method
               ' returns before any dialog is built.
               If My.Application.License.LicenseVersion = Recht.Api.LicenseCheck.LicenseVersionEnum.[Private] Then
                   MsgBox("In der Private-Version ist das Bearbeiten der Gläubigerdaten leider nicht möglich.")
                   Exit Sub
               Else
                   ' CheckGläubiger runs on the creditor object before the dialog is built from
                   ' that same object.
                   CheckGläubiger(_application.Session.ActiveDocument.Head.Gläubiger)
                   frm = New frmAdresse(_application.Session.ActiveDocument.Head.Gläubiger)
                   frm.lblAdresse.Text = "Adresse des Gläubigers bearbeiten/erfassen"

               End If
           End If

           frm.ShowDialog()
           ' The header is redisplayed however the dialog was closed.
           displayHeaderData(_session.ActiveDocument.Head)


           ' Refreshing and pumping messages makes the changed header fields paint at once, before
           ' the caller continues.
           Me.Refresh()
           My.Application.DoEvents()

       End Sub

       ''' <summary>
       ''' Enables or disables a menu item and, recursively, every ToolStripMenuItem below it.
       ''' SkipTopLevel leaves only the item passed in untouched, because the recursive calls never
       ''' pass it.
       ''' </summary>
       Private Sub EnableMenuItem(ByVal tsmi As ToolStripMenuItem, ByVal value As Boolean, Optional SkipTopLevel As Boolean = False)
           ' bVal is set once here and carries over from one child to the next within the loop
           ' below.
           Dim bVal As Boolean = value
           Debug.Print(tsmi.Name)
           If SkipTopLevel = False Then
               ' An item whose trimmed text ends with ":" is always disabled, whatever value is.
               If Microsoft.VisualBasic.Right(RTrim(tsmi.Text), 1) = ":" Then
                   tsmi.Enabled = False
               Else
                   tsmi.Enabled = value
               End If
           End If

           If tsmi.DropDownItems.Count > 0 Then
               For Each ctsmi As ToolStripItem In tsmi.DropDownItems
                   Try

                       ' Children that are not ToolStripMenuItem, such as separators, are skipped.
                       If TypeOf ctsmi Is ToolStripMenuItem Then
                           With DirectCast(ctsmi, ToolStripMenuItem)

                               Dim CurMenuItemTag As String

                               ' The mode and tag checks apply only to direct children of the
                               ' posting menu, and only when enabling; when disabling, value
                               ' passes down unchanged.
                               If value AndAlso tsmi Is MenuBuchungenToolStripMenuItem Then

                                   'wenn kein Active-Document oder in Ansicht
                                   'die keine Buchungen zulassen gehen alle Buchungen-Menüpunkte aus
                                   Select Case _DisplayMode
                                       ' In these views no posting entry is allowed, so each child
                                       ' of the posting menu is disabled along with its own
                                       ' submenu.
                                       Case frmMain.DisplayMode.None, frmMain.DisplayMode.AccountOverview,
                                            frmMain.DisplayMode.SingleAccount, frmMain.DisplayMode.ExpirationInterestHF, frmMain.DisplayMode.ExpirationInterestCosts,
                                            frmMain.DisplayMode.PaymentPlan
                                           bVal = False
                                           GoTo enableSubmenu
                                   End Select

                                   ' With Option Strict Off the Tag object is converted to String;
                                   ' a missing Tag becomes Nothing, which VB's = treats as equal
                                   ' to "", so it takes the no-tag branch.
                                   CurMenuItemTag = .Tag

                                   If CurMenuItemTag = "" Then
                                       'kein Tag Eintrag:
                                       bVal = value 'ändert nichts   

                                   Else
                                       ' Example: with value True in Journal mode, a "Posting"
                                       ' item is enabled, a "Regular" item is disabled and a
                                       ' "Both" item is enabled.
                                       Select Case CurMenuItemTag
                                           Case "Posting"
                                               bVal = value And _DisplayMode = DisplayMode.Journal
                                           Case "Regular"
                                               bVal = value And _DisplayMode = DisplayMode.RegularPostings
                                           Case "Both"
                                               bVal = value And (_DisplayMode = DisplayMode.RegularPostings Or _DisplayMode = DisplayMode.Journal)
                                           Case "Vorliegend"
                                               ' "Vorliegend" items are enabled only while the
                                               ' document has suggested postings.
                                               bVal = value And _session.ActiveDocument.SuggestedPostings.Count > 0
                                           Case Else
                                               ' A tag matching none of the cases skips the
                                               ' assignment, so the child is recursed with whatever
                                               ' bVal the previous child left.
                                               GoTo enableSubmenu
                                       End Select

                                   End If


                               End If

' Every menu child ends here; an exception in one child is swallowed, so the remaining children
' are still processed.
enableSubmenu:
                               'Rekursion:

                               EnableMenuItem(ctsmi, bVal)

                           End With

                       End If
                   Catch ex As Exception

                   End Try

               Next

           End If
       End Sub


       ''' <summary>
       ''' Fills the whole form from the active document, or empties it when there is none.
       ''' ReSetDisplayMode False keeps the current view.
       ''' </summary>
       Private Sub LoadData(Optional ReSetDisplayMode As Boolean = True)

           With _application.Session
               If Not .ActiveDocument Is Nothing Then
                   displayHeaderData(.ActiveDocument.Head)
                   RichTextBox1.Text = .ActiveDocument.Head.Memo
                   ' The memo as loaded is kept on the header as OriginalMemo, the baseline the
                   ' memo box starts from.
                   .ActiveDocument.Head.OriginalMemo = .ActiveDocument.Head.Memo
                   If ReSetDisplayMode Then
                       SetDisplayMode(DisplayMode.Journal)
                   End If

                   ' Suggestions are reloaded before ListsLoaded and LoadStatus, so both see the
                   ' new grid contents.
                   LoadSuggestedPostings(.ActiveDocument)

                   _application.ListsLoaded()

                   LoadStatus()

               Else
                   displayHeaderData(Nothing)
                   RichTextBox1.Text = ""
                   SetDisplayMode(DisplayMode.None)
                   LoadSuggestedPostings(Nothing)
                   _application.ListsLoaded()
                   UcViewJournal1.LoadDocument(Nothing)
                   UcViewAccountOverview1.LoadAccounts()
                   UcViewRegularPostings1.LoadDocument(Nothing)
                   LoadStatus()
               End If
           End With

       End Sub

       ''' <summary>
       ''' Rebuilds the suggested-postings table, its view and the grid from scratch on each call;
       ''' with no document the grid ends up empty and its panel collapsed.
       ''' </summary>
       Private Sub LoadSuggestedPostings(ByVal FA As Document, Optional SetSelected As Boolean = True)

           ' Mono's grid fails to leave a current cell whose column the rebuild below drops.
           DataGridViewSuggestedPostings.CurrentCell = Nothing
           ' dt and dtSuggestedPostings are the same table; setting dt to Nothing later only drops
           ' the local reference.
           Dim dt As DataTable = dtSuggestedPostings
           ' The columns are cleared as well as the rows, so the schema below is built anew on
           ' each call.
           dt.Columns.Clear()
           dt.Rows.Clear()

           dt.Columns.Add("Übernehmen", GetType(Boolean))
           dt.Columns.Add("Datum", GetType(Date))
           dt.Columns.Add("PostingType", GetType(String))
           dt.Columns.Add("Betrag", GetType(String))
           dt.Columns.Add("Bezeichnung", GetType(String))
           dt.Columns.Add("Verzinsung", GetType(String))
           dt.Columns.Add("Zinssatz", GetType(String))
           dt.Columns.Add("ForderungZahlung", GetType(String))
           dt.Columns.Add("Kosten", GetType(String))
           dt.Columns.Add("ID", GetType(String))
           ' The posting object itself is stored in a hidden column, so a row leads back to its
           ' JournalPosting.
           dt.Columns.Add("Posting", GetType(JournalPosting))


           If Not FA Is Nothing Then
               For Each p As JournalPosting In FA.SuggestedPostings.GetAllListEntries
                   ' AddBuchung adds each posting as a row to the same table; SetSelected is
                   ' passed through to it.
                   AddBuchung(p, dtSuggestedPostings, SetSelected)
               Next
           End If

           ' AcceptChanges marks the new rows as unchanged, so later edits such as ticking
           ' Übernehmen show up as modifications.
           dt.AcceptChanges()
           dt = Nothing

           dvSuggestedPostings = New DataView(dtSuggestedPostings)

           With DataGridViewSuggestedPostings

               .DataSource = dvSuggestedPostings
               With .DefaultCellStyle
                   .BackColor = My.Settings.GridViewDefaultCellStyleBackColor
                   .ForeColor = My.Settings.GridViewDefaultCellStyleForeColor
               End With
               With .AlternatingRowsDefaultCellStyle
                   .BackColor = My.Settings.GridViewAlternateCellStyleBackColor
                   .ForeColor = My.Settings.GridViewAlternateCellStyleForeColor
               End With
               ' Sizing every column to its content and then switching autosizing off fixes each
               ' width once at the content size.
               For Each gc As DataGridViewColumn In .Columns
                   gc.AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
               Next
               For Each gc As DataGridViewColumn In .Columns
                   gc.AutoSizeMode = DataGridViewAutoSizeColumnMode.None
               Next

               ' The checkbox column and the listed text columns keep autosizing after that.
               With .Columns("Übernehmen")
                   .HeaderText = "X"
                   .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
                   .ToolTipText = "Wählen Sie hier die Buchungen aus, die Sie übernehmen oder löschen wollen!"
               End With
               .Columns("Datum").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
               With .Columns("PostingType")
                   .HeaderText = "Buchungstyp"
                   .MinimumWidth = 80
                   .AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCells
               End With
               With .Columns("Betrag")
                   .MinimumWidth = 80
                   .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               End With
               .Columns("Bezeichnung").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
               .Columns("Verzinsung").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
               .Columns("Zinssatz").AutoSizeMode = DataGridViewAutoSizeColumnMode.AllCellsExceptHeader
               With .Columns("ForderungZahlung")
                   .MinimumWidth = 80
                   .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               End With
               With .Columns("Kosten")
                   .MinimumWidth = 80
                   .DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
               End With
               ' Width below MinimumWidth means MinimumWidth in .NET but throws under Mono, so the
               ' hidden columns ask for it directly.
               With .Columns("ID")
                   .Visible = False
                   .Width = .MinimumWidth
               End With
               With .Columns("Posting")
                   .Visible = False
                   .Width = .MinimumWidth
               End With

               .Refresh()
           End With

           ' With no suggestions both buttons are disabled and the suggestion panel is collapsed;
           ' any row re-enables both and shows it again.
           If dtSuggestedPostings.Rows.Count = 0 Then
               btnDeleteSuggestions.Enabled = False
               btnImportSuggestions.Enabled = False
               SplitContainerInfos.Panel1Collapsed = True
           Else
               btnImportSuggestions.Enabled = True
               btnDeleteSuggestions.Enabled = True
               SplitContainerInfos.Panel1Collapsed = False
           End If
       End Sub

       ''' <summary>
       ''' Sets the date, the connection state and the user in the status bar, then checks for an
       ''' overdue base-rate change.
       ''' </summary>
       Private Sub LoadStatus()

           With _application.Session

               StatusLabelDate.Text = Display.FormatDate(Today)
               ' When connected, the database path and the current user's short and full name are
               ' shown.
               If .orgConnection.Connected Then
                   StatusLabelConnect.Text = "Verbunden mit orgAnice /RA"
                   StatusLabelConnect.ToolTipText = "Verbunden mit orgAnice Datenbank " & .orgConnection.dbPath & "\akte.org"

                   StatusLabelUser.Text = .CurrentUser.ShortName
                   StatusLabelUser.ToolTipText = "orgAnice-Benutzer: " & .CurrentUser.ShortName & " (" & .CurrentUser.FullName & ")"

                   StatusLabelFullname.Text = .CurrentUser.FullName
                   StatusLabelFullname.ToolTipText = "orgAnice-Benutzer: " & .CurrentUser.ShortName & " (" & .CurrentUser.FullName & ")"

               ElseIf My.Application.License.LicenseVersion = Recht.Api.LicenseCheck.LicenseVersionEnum.demo Or My.Settings.VX27ID.ToLower = "demo" Or My.Settings.VX27ID.ToLower = "nodde" Then
                   StatusLabelConnect.Text = " "
                   StatusLabelConnect.ToolTipText = ""

                   StatusLabelUser.Text = ""
                   StatusLabelUser.ToolTipText = ""

                   StatusLabelFullname.Text = ""
                   StatusLabelFullname.ToolTipText = ""
               Else
                   StatusLabelConnect.Text = "keine Verbindung zu orgAnice"
                   StatusLabelConnect.ToolTipText = "Starten Sie zunächst orgAnice und wählen dann den Menüpunkt 'Datei - Verbindung zu orgAnice herstellen'!"

                   StatusLabelUser.Text = ""
                   StatusLabelUser.ToolTipText = "Starten Sie zunächst orgAnice und wählen dann den Menüpunkt 'Datei - Verbindung zu orgAnice herstellen'!"

                   StatusLabelFullname.Text = ""
                   StatusLabelFullname.ToolTipText = "Starten Sie zunächst orgAnice und wählen dann den Menüpunkt 'Datei - Verbindung zu orgAnice herstellen'!"

               End If
               ' The base-rate check runs in every branch, whatever the connection state.
               checkEzbInterestChangeOverdue()

           End With

       End Sub

#End Region

   End Class
