' Manages a session's active claim document through its whole life: creating, opening, importing,
' merging, refreshing and closing it, and announcing each step through Session events. Open,
' Import, ImportCSV and NewActiveDocument first run CheckDirty, which lets a DocDirtySaveQuestion
' handler save or cancel before the active document is replaced. OpenDocument367 streams the XML
' claim file into a new Document by dispatching every element by name to Read... helpers.
' CalculateDocument then resolves references, sorts the journal and books it into accounts, and
' LoadDocument makes the result active and builds its suggested postings. XmlWrite writes the same
' element names back, the dump methods write diagnostic copies with computed values, and
' NewSimulationDocument clones postings up to a date for printing. The optional DDE connector
' supplies user and creditor data, and the current user is shared by all sessions and stamps every
' save.
Imports System.IO
Imports System.Xml
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.DocServer.Configuration

Namespace FA367.DocServer
''' <summary>
''' Document events are instance events, but AbortProgram and Progress are Shared, so their
''' subscribers hear every session at once.
''' </summary>
Public Class Session
    ''' <summary>
    ''' Event data for AskForPassword, holding the old, new and retyped password together with the
    ''' file's header and name.
    ''' </summary>
    Public Class SessionPasswordEventArgs
        Inherits EventArgs

        Public OldPassword As String
        Public Password As String
        Public ReTypePassword As String
        Public FileInfo As Kopfdaten
        Public FileName As String

        Public Sub New()
        End Sub

        ''' <summary>
        ''' Uses VB string equality, under which Nothing equals the empty string, so two unset
        ''' fields compare True; OldPassword takes no part in the check.
        ''' </summary>
        Public Function ComparePasswords() As Boolean
            Return (Me.Password = Me.ReTypePassword)
        End Function
    End Class

    ''' <summary>
    ''' Common event data: session is filled only by the On... helpers and the Zinstage
    ''' recalculation, while the open, import, load and dirty-check paths set only document and
    ''' Action.
    ''' </summary>
    Public Class SessionFileEventArgs
        Inherits EventArgs
        Public session As Session
        Public document As Document
        Public Action As DocActionEnum
        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    ''' <summary>
    ''' Passed to ImportRequest: the handler either sets the inherited document to the imported
    ''' document or sets Cancelled, which makes Import return Nothing.
    ''' </summary>
    Public Class SessionImportEventArgs
        Inherits SessionFileEventArgs
        Public Filename As String
        Public Cancelled As Boolean = False
    End Class

    ''' <summary>
    ''' Passed to DocDirtySaveQuestion; a handler sets Cancel to True to stop the pending open,
    ''' import or new document, and CheckDirty hands that value back to its caller.
    ''' </summary>
    Public Class SessionCheckDirtyEventArgs
        Inherits SessionFileEventArgs

        Public Cancel As Boolean

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    Public Class SessionFileMergedEventArgs
        Inherits SessionFileEventArgs

        Public MergedDocument As Document

        Public Sub New()
            MyBase.New()
        End Sub
    End Class

    ''' <summary>
    ''' Created is the first value and so the Action of any args object that was never given one,
    ''' such as the DocClosing args for a clean document.
    ''' </summary>
    Enum DocActionEnum
        Created
        ImportRequest
        Opened
        Refreshed
        Closing
        Merged
        Saved
        Recalculated
    End Enum

    ''' <summary>
    ''' Records the last section tag met while reading, which decides whether a Buchung goes to the
    ''' journal or to the suggested postings and whether a RegelBuchung is accepted at all.
    ''' </summary>
    Private Enum WhichSectionIsRead
        None
        Header
        Postings
        RegularPostings
        SuggestedPostings
    End Enum

    Private Enum WhichInfoEnum
        Printed
        Saved
    End Enum

    Private Enum PrimarySectionEnum
        Other
        Forderungsaufstellung
        Backup
    End Enum

    ''' <summary>
    ''' Maps the Info child tags to the list that the following Benutzerdatum elements fill.
    ''' </summary>
    Private Class InfoTypes
        Public Const InfoTag_Printed As String = "Gedruckt"
        Public Const InfoTag_Saved As String = "Gespeichert"

        ''' <summary>
        ''' None means no info tag has been met yet; a Benutzerdatum read in that state raises a
        ''' structure error.
        ''' </summary>
        Enum InfoTypeEnum
            None = 0
            Printed = 1
            Saved = 2
            Mahnschreiben = 3
        End Enum

        ''' <summary>
        ''' Matches case-insensitively, so 'GEDRUCKT' gives Printed; any other text, including
        ''' 'Mahnschreiben', returns False and leaves iType as it was.
        ''' </summary>
        Public Shared Function ParseInfoType(ByVal Text As String, ByRef iType As InfoTypeEnum) As Boolean
            If LCase(Text) = LCase(InfoTag_Printed) Then
                iType = InfoTypeEnum.Printed
                Return True
            ElseIf LCase(Text) = LCase(InfoTag_Saved) Then
                iType = InfoTypeEnum.Saved
                Return True
            End If

            Return False
        End Function
    End Class
    ''' <summary>
    ''' Shared relay of the toolbox messaging AbortProgram event, fed by the handler the constructor
    ''' adds.
    ''' </summary>
    Public Shared Event AbortProgram(ByVal sender As Object, ByVal e As EventArgs)
    ''' <summary>
    ''' Shared, so a handler attached once receives import progress from every session;
    ''' HandleProgress raises it with the session as sender.
    ''' </summary>
    Public Shared Event Progress(ByVal sender As Object, ByVal e As EVVONEX.DocServer.import.ProgressEventargs)
    Public Event ImportLoaded(ByVal sender As Object, ByVal e As EVVONEX.DocServer.import.ImportEventargs)
    ''' <summary>
    ''' Fresh GUID text per session, set in the constructor.
    ''' </summary>
    Public MyID As String = ""

    ''' <summary>
    ''' WithEvents, so ConnctionEstablished reaches the handler in the Events region; it stays
    ''' Nothing for a session built without DDE until a caller sets orgConnection.
    ''' </summary>
    Private WithEvents _orgConnection As DDEConnector
    Private _orgConnected As Boolean = False
    Private _docPath As String
    Private _dbPath As String
    Private _head As Kopfdaten
    ''' <summary>
    ''' Shared: every constructor replaces it, so all sessions see the user of the last one built,
    ''' and XmlWrite stamps saves with it.
    ''' </summary>
    Private Shared _CurrentUser As User
    ''' <summary>
    ''' Assigning this WithEvents field moves the handlers in the Events region from the old
    ''' document to the new one, so header, filename, Zinstage and suggestion changes are forwarded
    ''' only for the active document.
    ''' </summary>
    Private WithEvents _ActiveDocument As Document
    ''' <summary>
    ''' Holds the simulation made by CreateSecondaryDocument for printing; unlike the active
    ''' document it is not wired to any events.
    ''' </summary>
    Private _SecondaryDocument As Document

    Public Event AskForPassword(ByVal Sender As Session, ByVal e As SessionPasswordEventArgs)
    Public Event DocCreated(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocOpened(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocLoaded(ByVal sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocDirtyCheck(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocClosing(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocClosed(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocMerged(ByVal Sender As Session, ByVal e As SessionFileMergedEventArgs)
    Public Event DocSaved(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event DocSavedAs(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event StatusChanged()
    Public Event DocDirtySaveQuestion(ByVal Sender As Session, ByVal e As SessionCheckDirtyEventArgs)
    Public Event ClosingCancelled(ByVal Sender As Session, ByVal e As SessionFileEventArgs)
    Public Event Recalculated(ByVal sender As Session, ByVal e As SessionFileEventArgs)
    Public Event ImportRequest(ByVal sender As Session, ByVal e As SessionImportEventArgs)
    Public Event DocSuggestedPostingsChanged(ByVal sender As Session, ByVal e As System.EventArgs)

    Public Event HeaderChanged(ByVal session As Session, ByVal e As System.EventArgs)
    Public Event FilenameChanged(ByVal session As Session, ByVal e As EventArgs)


    ''' <summary>
    ''' Connection failures are swallowed, so a session always comes up; without a connection it
    ''' simply runs unconnected with a fresh User.
    ''' </summary>
    Friend Sub New(Optional ByVal UseDDE As Boolean = True)
        MyBase.New()
        Me.MyID = Guid.NewGuid().ToString()
        AddHandler GARDALOR.FA367.Toolbox.Messaging.AbortProgram, AddressOf Session.AbortProgram_EventHandler

        If UseDDE Then
            Me._orgConnection = New DDEConnector
            _CurrentUser = New User(False)
            ' Connect errors are ignored here; Connected decides below whether the user is read
            ' from the connection.
            Try
                Me._orgConnection.Connect()
            Catch ex As Exception
            End Try
            If (Me._orgConnection.Connected) Then
                ' Reached only when Connect succeeded; the ConnctionEstablished handler repeats
                ' this reading when the connector reports a connection later.
                Me._orgConnection.ReadCurrentUser(_CurrentUser)
                Me._orgConnected = True
            End If
        Else
            _CurrentUser = New User(False)
            Me._orgConnected = False
        End If
        ' UserID is assigned after ReadCurrentUser, so it always ends up as the operating-system
        ' login name, or empty when that cannot be read, whatever the connection supplied.
        Try
            _CurrentUser.UserID = System.Environment.UserName
        Catch ex As Exception
            _CurrentUser.UserID = ""
        End Try
    End Sub

    ''' <summary>
    ''' Shared so the one handler can be attached from the constructor without binding the
    ''' subscription to a particular instance.
    ''' </summary>
    Private Shared Sub AbortProgram_EventHandler(ByVal sender As Object, ByVal e As EventArgs)
        RaiseEvent AbortProgram(sender, e)
    End Sub

    ''' <summary>
    ''' Gives the folder of the active document, e.g. 'C:\Akten\x.367' gives 'C:\Akten'; Nothing
    ''' when no document is active or it has no file name yet.
    ''' </summary>
    Public ReadOnly Property DocPath() As String
        Get
            If Not ActiveDocument Is Nothing AndAlso ActiveDocument.Filename <> "" Then
                Return Path.GetDirectoryName(ActiveDocument.Filename)
            End If
            Return Nothing
        End Get
    End Property

    Public ReadOnly Property ActiveDocument() As Document
        Get
            Return Me._ActiveDocument
        End Get
    End Property

    Public Property SecondaryDocument() As Document
        Get
            Return Me._SecondaryDocument
        End Get
        Set(ByVal value As Document)
            Me._SecondaryDocument = value
        End Set
    End Property


    ''' <summary>
    ''' Setting this replaces the WithEvents connector, so ConnctionEstablished is then handled for
    ''' the new one instead.
    ''' </summary>
    Public Property orgConnection As DDEConnector
        Get
            Return Me._orgConnection
        End Get
        Set(ByVal value As DDEConnector)
            Me._orgConnection = value
        End Set
    End Property
    ''' <summary>
    ''' Returns the Shared user, the same object for every session.
    ''' </summary>
    Public ReadOnly Property CurrentUser() As User
        Get
            Return Session._CurrentUser
        End Get
    End Property

    ''' <summary>
    ''' Disconnects and drops the connector; afterwards the session has none, which
    ''' LoadDefaultGlaeubiger needs.
    ''' </summary>
    Public Sub Finalize()
        If Me._orgConnection IsNot Nothing Then
            Me._orgConnection.Disconnect()
            Me._orgConnection = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Pass-throughs to Core and Configuration, so callers holding a session need no other
    ''' reference for the file names.
    ''' </summary>
    Public ReadOnly Property CoreIniFileName() As String
        Get
            Return Core.IniFileName
        End Get
    End Property

    Public ReadOnly Property FaConfig247FileName() As String
        Get
            Return Configuration.ConfigFileName
        End Get
    End Property

    ''' <summary>
    ''' Handler attached by ImportCSV; it passes the import's own sender through unchanged, unlike
    ''' HandleProgress, which puts the session in its place.
    ''' </summary>
    Public Sub Import_Loaded(sender As Object, e As EVVONEX.DocServer.import.ImportEventargs)
        RaiseEvent ImportLoaded(sender, e)
    End Sub

    ''' <summary>
    ''' Raises the Shared Progress event with the session as sender; ImportCSV detaches this handler
    ''' once the import is done.
    ''' </summary>
    Public Sub HandleProgress(sender As Object, e As EVVONEX.DocServer.import.ProgressEventargs)
        RaiseEvent Progress(Me, e)
    End Sub

    ''' <summary>
    ''' Imports the CSV file into doc, or into the active document when doc is omitted, after the
    ''' dirty check. Import errors are shown and the document is reloaded as far as it was
    ''' filled.
    ''' </summary>
    Public Function ImportCSV(DocumentFile As String, Optional doc As Document = Nothing, Optional importStyle As EVVONEX.DocServer.import.ImportStyleEnum = EVVONEX.DocServer.import.ImportStyleEnum.Standard) As Document
        Dim cancel As Boolean = False

        Dim e As New SessionFileEventArgs
        e.Action = Session.DocActionEnum.Opened

        ' If the user cancels at the dirty question, nothing is imported and the unchanged active
        ' document comes back.
        CheckDirty(cancel)

        If (cancel) Then
            Return Me.ActiveDocument
        Else
            ' Without doc the active document is filled; one must then exist, because the journal
            ' calls after the import run outside any Try.
            If doc Is Nothing Then
                doc = ActiveDocument
            End If
            Try
                ' The handlers are attached on each call, so progress and the loaded notice of the
                ' import module are relayed as this session's events.
                AddHandler GARDALOR.EVVONEX.DocServer.import.Progress, AddressOf HandleProgress
                AddHandler GARDALOR.EVVONEX.DocServer.import.ImportLoaded, AddressOf Import_Loaded
                ' Kirmes reads semicolon-separated files; styles other than Kirmes and SavedConfig
                ' read comma-separated ones through the standard importer.
                Select Case importStyle
                    Case EVVONEX.DocServer.import.ImportStyleEnum.Kirmes
                        GARDALOR.EVVONEX.DocServer.import.ImportCSVfileKirmes(doc, DocumentFile, ";")
                    Case EVVONEX.DocServer.import.ImportStyleEnum.SavedConfig

                    Case Else
                        GARDALOR.EVVONEX.DocServer.import.ImportCSVfileStandard(doc, DocumentFile, ",", False, Nothing)
                End Select

            Catch ex As Exception
                ' The import error is shown but not rethrown, so whatever postings were added
                ' before it still go through the sort and load below.
                Messaging.ShowError("Fehler beim Import der Datei " & DocumentFile & "!", "", ex, "")
            End Try
            Try
                RemoveHandler GARDALOR.EVVONEX.DocServer.import.Progress, AddressOf HandleProgress
            Catch ex As Exception
            End Try
            ' The imported postings are sorted in and booked, as a merge's are.
            doc.Journal.Sort(PostingEnums.PostingAddFlags.NORMAL)
            doc.AccountManager.ProcessSortedJournal(doc.Journal, doc.RegularPostings)
            ' LoadDocument makes doc the active document and rebuilds its suggestions before
            ' DocOpened is raised.
            LoadDocument(doc)
            e.document = doc
            RaiseEvent DocOpened(Me, e)
            Return doc
        End If
    End Function

    ''' <summary>
    ''' Leaves the actual reading to whatever handles ImportRequest: after the dirty check it raises
    ''' that event with the file name and loads the document the handler put into the args.
    ''' </summary>
    Public Function Import(DocumentFile As String, Optional password As String = "") As Document
        Dim cancel As Boolean = False

        Dim e As New SessionFileEventArgs
        e.Action = Session.DocActionEnum.Opened

        CheckDirty(cancel)

        If (cancel) Then
            Return Me.ActiveDocument
        Else
            Dim i As New SessionImportEventArgs
            i.Filename = DocumentFile
            i.Cancelled = False
            ' If no handler is attached or none sets document, LoadDocument receives Nothing: it
            ' clears the active document and then reports the error from building suggestions, and
            ' Nothing is returned.
            RaiseEvent ImportRequest(Me, i)
            If i.Cancelled Then
                ' A cancelled import returns Nothing, whereas a cancelled dirty check above
                ' returns the still active document.
                Return Nothing
            Else
                LoadDocument(i.document)
                e.document = i.document
                RaiseEvent DocOpened(Me, e)
                Return i.document
            End If
        End If
    End Function

    ''' <summary>
    ''' Open and Merge a existing document
    ''' </summary>
    ''' <param name="DocumentFile"></param>
    ''' <param name="password"></param>
    ''' <returns></returns>
    Public Function Merge(DocumentFile As String, Optional password As String = "") As Document
        'Merge a existing document
        Dim e As New SessionFileEventArgs
        e.Action = Session.DocActionEnum.Opened
        ' The file is read and fully calculated as a separate document first; no dirty check runs,
        ' because the active document is kept and extended rather than replaced.
        Dim doc As Document = OpenDocument367(DocumentFile, password)
        ' A non-claim file gives Nothing; with no active document the opened one is returned as it
        ' is and is not made active.
        If doc Is Nothing OrElse ActiveDocument Is Nothing Then Return doc
        ' Afterwards the active document holds both sets of postings and has been booked again;
        ' LoadDocument then rebuilds its suggestions.
        MergeDocument(doc)
        LoadDocument(ActiveDocument)
        e.document = ActiveDocument
        RaiseEvent DocOpened(Me, e)
        ' The return value is the document read from the file, not the merged active one, while
        ' DocOpened carries the active one.
        Return doc
    End Function

    ''' <summary>
    ''' Appends all three posting lists of doc to the active document with the NORMAL flag, then
    ''' sorts the journal and books it again, since the appended postings may fall between existing
    ''' ones by date.
    ''' </summary>
    Private Sub MergeDocument(doc As Document)
        'add the new Journal Entries:
        For Each pos As JournalPosting In doc.Journal.GetAllListEntries
            Me.ActiveDocument.Journal.Add(pos, PostingEnums.PostingAddFlags.NORMAL)
        Next

        'add the regular Postings
        For Each pos As RegularPosting In doc.RegularPostings.GetAllListEntries
            Me.ActiveDocument.RegularPostings.Add(pos, PostingEnums.PostingAddFlags.NORMAL)
        Next
        'add the suggestedPostings
        For Each pos As JournalPosting In doc.SuggestedPostings.GetAllListEntries
            Me.ActiveDocument.SuggestedPostings.Add(pos, PostingEnums.PostingAddFlags.NORMAL)
        Next

        'and finally re-calculate
        Me.ActiveDocument.Journal.Sort(PostingEnums.PostingAddFlags.NORMAL)
        Me.ActiveDocument.AccountManager.ProcessSortedJournal(Me.ActiveDocument.Journal, Me.ActiveDocument.RegularPostings)

    End Sub

    Private _NO_EVENTS As Boolean = False
    ''' <summary>
    ''' Loads a claim file as the new active document: dirty check, read and calculate through
    ''' OpenDocument367, make it active with suggestions, then raise DocOpened unless NO_EVENTS is
    ''' set.
    ''' </summary>
    Public Function Open(DocumentFile As String, Optional password As String = "", Optional NO_EVENTS As Boolean = False, Optional ByVal SkipSuggestions As Boolean = False) As Document
        Me._NO_EVENTS = NO_EVENTS
        ' Kept in a field because OnDocLoaded reads it during LoadDocument, which then clears it,
        ' so the skip holds for one load only.
        Me._SkipSuggestions = SkipSuggestions

        'check if current document is dirty, ask user if previous action needs to be taken and perform
        Dim cancel As Boolean = False
        Dim e As New SessionFileEventArgs
        e.Action = Session.DocActionEnum.Opened

        ' By the time a read error below returns Nothing, this check has already reset the old
        ' document's dirty flag and raised DocClosing, although that document stays active.
        CheckDirty(cancel)
        If (cancel) Then
            Return Me.ActiveDocument
        End If

        'run through the journal file and read the values
        Dim NewDoc As Document

        Try
            ' Returns Nothing only for a file with an element other than Backup before
            ' Forderungsaufstellung; XML and calculation errors are reported inside and still
            ' yield a partly filled document.
            NewDoc = OpenDocument367(DocumentFile, password)
        Catch ex As Exception
            Toolbox.Tools.Test2("ErrorOpening_" & ex.Message)
            reporting.ErrorMessage("Session.Open: Fehler in OpenDocument367:", ex)
            Return Nothing
        End Try
        ' A non-claim file, which OpenDocument367 has already reported, leaves the active document.
        If NewDoc Is Nothing Then Return Nothing

        ' A load error is shown, but the new document is still returned and, unless NO_EVENTS is
        ' set, announced.
        Try
            LoadDocument(NewDoc)

        Catch ex As Exception
            Messaging.ShowError("Fehler in Session.Open(" & DocumentFile & ") : Bei LoadDocument!", "", ex, "")
        End Try

        Try

            e.document = NewDoc
            If Not NO_EVENTS Then
                RaiseEvent DocOpened(Me, e)
            End If
        Catch ex As Exception
            Messaging.ShowError("Fehler in Session.Open: bei DocOpened(Me, e)", "", ex, "")
        End Try

        Return NewDoc
    End Function

    ''' <summary>
    ''' Makes doc the active document, rebuilds its suggestions for today unless the skip flag is
    ''' set, and raises DocLoaded marked Refreshed or Opened; errors are reported, not rethrown.
    ''' </summary>
    Public Sub LoadDocument(doc As Document, Optional RefreshOnly As Boolean = False)
        Try
            Dim e As New Session.SessionFileEventArgs
            e.document = doc

            If RefreshOnly Then
                e.Action = Session.DocActionEnum.Refreshed
            Else
                e.Action = Session.DocActionEnum.Opened
            End If

            ' Assigned before OnDocLoaded, so even when building suggestions fails the document is
            ' already active with its events wired, though DocLoaded is then not raised.
            Me._ActiveDocument = doc
            OnDocLoaded(Me._ActiveDocument)
            ' Later refreshes, such as the Zinstage recalculation, therefore build suggestions
            ' again.
            _SkipSuggestions = False
            RaiseEvent DocLoaded(Me, e)
        Catch ex As Exception
            If doc IsNot Nothing AndAlso doc.Filename IsNot Nothing Then
                reporting.ErrorMessage("Fehler beim Laden des Dokuments " & doc.Filename & "!", ex)
            Else
                reporting.ErrorMessage("Fehler beim Laden des Dokuments !", ex)
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Lets other code in the assembly raise DocOpened with complete args, session included.
    ''' </summary>
    Friend Sub OnDocOpened(ByVal doc As Document)
        Dim e As New Session.SessionFileEventArgs
        e.document = doc
        e.Action = Session.DocActionEnum.Opened
        e.session = Me

        RaiseEvent DocOpened(Me, e)
    End Sub

    ''' <summary>
    ''' Raises DocSaved with document, session and Action Saved.
    ''' </summary>
    Public Sub OnDocSaved(doc As Document)
        Dim e As New Session.SessionFileEventArgs
        e.document = doc
        e.Action = Session.DocActionEnum.Saved
        e.session = Me

        RaiseEvent DocSaved(Me, e)
    End Sub

    ''' <summary>
    ''' There is no SavedAs action value, so the args say Saved; only which event is raised tells
    ''' the two apart.
    ''' </summary>
    Public Sub OnDocSavedAs(doc As Document)
        Dim e As New Session.SessionFileEventArgs
        e.document = doc
        e.Action = Session.DocActionEnum.Saved
        e.session = Me

        RaiseEvent DocSavedAs(Me, e)
    End Sub

    ''' <summary>
    ''' CreateSuggestions receives today's date, so suggestions reflect the day of loading; doc must
    ''' not be Nothing.
    ''' </summary>
    Friend Sub OnDocLoaded(ByVal doc As Document)

        If Not Me._SkipSuggestions Then
            doc.CreateSuggestions(Today, Nothing)
        End If
        Dim i As Integer = doc.SuggestedPostings.Count
    End Sub

    ''' <summary>
    ''' Runs before anything replaces the active document. With no active document it returns at
    ''' once without events and leaves Cancel as it was. A dirty document is offered to
    ''' DocDirtySaveQuestion; if a handler sets Cancel, ClosingCancelled is raised and the document
    ''' stays dirty. Otherwise the document is marked clean and DocClosing is raised.
    ''' </summary>
    Public Sub CheckDirty(ByRef Cancel As Boolean)
        If Me._ActiveDocument Is Nothing Then Exit Sub

        Dim e As New SessionCheckDirtyEventArgs()
        If Me._ActiveDocument.isDirty Then
            e.Action = Session.DocActionEnum.Closing
            e.document = Me._ActiveDocument
            e.Cancel = False
            RaiseEvent DocDirtySaveQuestion(Me, e)
            ' Cancel is ByRef and written only on this path, so callers start it at False.
            Cancel = e.Cancel

            If e.Cancel Then
                RaiseEvent ClosingCancelled(Me, e)
                Exit Sub
            End If
            ' unterdrückt nutzlose Speicherabfrage
        End If
        ' Reached for clean documents and after a declined save alike; for a clean one e carries
        ' no document and its Action is Created.
        Me._ActiveDocument.ResetDirty()

        RaiseEvent DocClosing(Me, e)

    End Sub

    ''' <summary>
    ''' Drops the active document with no dirty check; clearing the WithEvents field also stops its
    ''' events being relayed.
    ''' </summary>
    Public Sub CloseDocument()
        'This *REALLY* kills the document
        Me._ActiveDocument = Nothing
        RaiseEvent DocClosed(Me, New SessionFileEventArgs())
    End Sub

    ''' <summary>
    ''' Builds a one-posting document from an import record without touching the active document or
    ''' raising events; the caller decides what becomes of it.
    ''' </summary>
    Public Function NewUnmanagedDocument(import As importRecord, full_filename As String) As Document
        Dim neueFa367Datei As New Document
        ' The interest day method follows the active document when there is one; otherwise the new
        ' document keeps whatever its constructor set.
        If Me._ActiveDocument IsNot Nothing Then
            neueFa367Datei.Head.Zinstage = Me._ActiveDocument.Head.Zinstage ' Zinsberechnungsmethode gleich wie aktuelle Datei
        End If
        neueFa367Datei.SetFilename(full_filename)
        Dim jp As New JournalPosting(neueFa367Datei)
        With import
            jp.Amount = .Amount
            jp.Date = .Faelligkeit
            jp.Text = .Bezeichnung
            jp.InterestRateValue = .InterestRateValue
            jp.InterestType = .InterestType
            jp.PostingType = .Buchungstyp
        End With
        neueFa367Datei.Journal.Add(jp)
        neueFa367Datei.Head(0).Name = import.SchuldnerName ' Schuldnername setzen
        neueFa367Datei.ResetDirty() ' Dokument zurücksetzen, interne Änderungen zurücknehmen, sonst wird vielleicht später das Dokument gespeichert
        Return neueFa367Datei
    End Function

    ''' <summary>
    ''' Set by Open, read by OnDocLoaded and cleared by LoadDocument.
    ''' </summary>
    Private _SkipSuggestions As Boolean = False
    Public ReadOnly Property SkipSuggestions As Boolean
        Get
            Return Me._SkipSuggestions
        End Get
    End Property

#Region "Printing Operations"
    ''' <summary>
    ''' Builds a simulation of SourceDoc, or of the active document when SourceDoc is Nothing, up to
    ''' the given date and keeps it as SecondaryDocument, replacing any earlier one.
    ''' </summary>
    Public Function CreateSecondaryDocument(until As Date, SourceDoc As Document) As Document
        Dim Doc As Document = Nothing

        Doc = NewSimulationDocument(until, SourceDoc, Nothing)

        Me.SecondaryDocument = Doc

        Return Doc
    End Function

    ''' <summary>
    ''' Copies the interest settings and all postings dated up to untilDate into a fresh document,
    ''' for printing the state at that date. The copy is marked clean and is not booked here, and it
    ''' is neither made active nor stored.
    ''' </summary>
    Public Function NewSimulationDocument(untilDate As Date, Optional fa367 As Document = Nothing, Optional FirstPostingNotIn As JournalPosting = Nothing) As Document
        ' Without fa367 the active document is used, which then has to exist.
        Dim WorkingFa367 As Document = fa367
        If WorkingFa367 Is Nothing Then
            WorkingFa367 = Me._ActiveDocument
        End If

        Dim TempDoc As New Document

        TempDoc.Head.Zinstage = WorkingFa367.Head.Zinstage
        TempDoc.Head.Verzinsungstag = WorkingFa367.Head.Verzinsungstag
        ' Errors while copying the main claim's rate settings are ignored, leaving the
        ' simulation's own values.
        Try
            TempDoc.Head.Hauptforderung.InterestRateValue = WorkingFa367.Head.Hauptforderung.InterestRateValue
            TempDoc.Head.Hauptforderung._InterestMode = WorkingFa367.Head.Hauptforderung._InterestMode
            TempDoc.Head.Hauptforderung._InterestRateOffset = WorkingFa367.Head.Hauptforderung._InterestRateOffset
        Catch ex As Exception
        End Try
        ' Only an explicitly passed document gives the copy a file name, its own plus '.sim'; a
        ' simulation of the active document has none.
        If fa367 IsNot Nothing Then
            TempDoc.SetFilename(fa367.Filename & ".sim")
        End If

        'Cloning postings
        Dim journal As Journal(Of JournalPosting) = WorkingFa367.Journal
        ' The loop below stops at the first posting past the cutoff, which only works on a sorted
        ' journal; sorting here reorders the source document's journal as well.
        If journal.NeedsResort Then
            journal.Sort(PostingEnums.PostingAddFlags.NORMAL)
        End If

        For Each pos As JournalPosting In journal.GetAllListEntries
            Dim d As Date = pos.Date
            ' Compared on date parts only, so times of day never move a posting across the cutoff;
            ' x greater than zero means the posting lies after untilDate.
            Dim x As Integer = Date.Compare(d.Date, untilDate.Date)
            If pos.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit AndAlso pos.DateDebit.HasValue Then
                'wenn hier ist, ist es eine Zahlung, die ohne Zinslast ausgebucht wird (z.B. Abzweigungen)
                'wenn der Zinszeitpunkt innerhalb der Abzweigungsperiode liegt, soll die Zahlung, damit kein Zins anfällt, um genau einen Tag zurückdatiert werden
                d = pos.DateDebit.Value
                x = Date.Compare(d.Date, untilDate.Date)

            End If
            ' Example with untilDate 31.12.: a posting on 15.12. is copied; one on 02.01. ends the
            ' loop and nothing after it is looked at; a debit dated 05.01. with a debit date of
            ' 20.12. is still copied because its debit date is compared.
            If x > 0 Then
                Exit For
            End If
            'wenn wir das bezahlte Posting finden, können wir uns das bezahlende sparen
            If FirstPostingNotIn IsNot Nothing Then
                ' vielleicht unnötig wegen des Rest IDL
                If pos.ID = FirstPostingNotIn.ID Then
                    ' A posting whose ID equals FirstPostingNotIn's is left out of the copy, but
                    ' the loop goes on with the postings after it.
                    Continue For
                End If
            End If
            ' wenn Posting zurückdatiert wurde, wird es in einem eventuell kommenden Jahr als Rest-IDL erfaßt
            d = pos.Date
            d = d.Date
            Dim Jahr As Integer = d.Year
            ' Each copied posting is cloned against TempDoc and added with the SIMULATION flag.
            TempDoc.Journal.Add(pos.Clone(TempDoc), PostingEnums.PostingAddFlags.SIMULATION)
        Next

        'cloning regular Postings
        For Each pos_reg As RegularPosting In WorkingFa367.RegularPostings.GetAllListEntries
            ' Regular postings are copied whatever their dates; the cutoff applies only to the
            ' journal.
            TempDoc.RegularPostings.Add(pos_reg.Clone(TempDoc), PostingEnums.PostingAddFlags.SIMULATION)
        Next

        'cloning suggested postings
        For Each pos2 As JournalPosting In WorkingFa367.SuggestedPostings.GetAllListEntries
            ' For a cutoff in the past only suggestions dated on or before it are copied, so with
            ' untilDate yesterday a suggestion dated today is dropped; for today or a future date
            ' all are copied.
            If untilDate < Today Then
                If pos2.Date.Date <= untilDate Then
                    TempDoc.SuggestedPostings.Add(pos2.Clone(TempDoc), PostingEnums.PostingAddFlags.NORMAL)
                End If
            Else
                TempDoc.SuggestedPostings.Add(pos2.Clone(TempDoc), PostingEnums.PostingAddFlags.NORMAL)
            End If
        Next

        'header of working doc (ist schon oben passiert)

        TempDoc.ResetDirty()
        Return TempDoc
    End Function

    ''' <summary>
    ''' Replaces the active document with an empty one after the dirty check; unlike LoadDocument it
    ''' builds no suggestions and raises DocCreated, not DocLoaded.
    ''' </summary>
    Public Function NewActiveDocument() As Document
        Dim cancel As Boolean = False

        CheckDirty(cancel)
        If (cancel) Then
            Return Me.ActiveDocument
        End If

        Dim doc As New Document()
        doc.ResetDirty() 'to mark it as not-changed/dirty ;-)
        ' Exceptions from DocCreated handlers are swallowed; the new document is active and
        ' returned anyway.
        Try
            Dim e As New SessionFileEventArgs
            e.document = doc
            e.Action = Session.DocActionEnum.Created
            Me._ActiveDocument = doc
            RaiseEvent DocCreated(Me, e)
        Catch ex As Exception
        End Try
        Return doc
    End Function

    ''' <summary>
    ''' Fills the address from the configured default creditor, then, when the connector is
    ''' connected, passes it to the connector's readAnwalt; it needs a connector object, which a
    ''' session built without DDE lacks.
    ''' </summary>
    Public Sub LoadDefaultGlaeubiger(ByRef GlAdresse As Adresse)
        GlAdresse.LoadFrom(Configuration.DefaultGläubiger, "")
        If Me._orgConnection.Connected Then
            Me._orgConnection.readAnwalt(GlAdresse)
        End If

    End Sub
#End Region

#Region "Events"
    ''' <summary>
    ''' Runs when the connector reports a connection: re-reads the user into the shared _CurrentUser
    ''' and the header into _head, then raises StatusChanged even if Connected is False by then.
    ''' </summary>
    Private Sub _orgConnection_ConnctionEstablished() Handles _orgConnection.ConnctionEstablished
        If (Me._orgConnection.Connected) Then
            Me._orgConnection.ReadCurrentUser(_CurrentUser)
            Me._orgConnection.readHead(_head)
            Me._orgConnected = True
        End If
        RaiseEvent StatusChanged()
    End Sub

    ''' <summary>
    ''' These relays exist only for the active document, because the handlers follow the WithEvents
    ''' field; each passes the session as sender.
    ''' </summary>
    Private Sub _ActiveDocument_DocumentSuggestedPostingsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ActiveDocument.DocumentSuggestedPostingsChanged
        RaiseEvent DocSuggestedPostingsChanged(Me, System.EventArgs.Empty)

    End Sub

    ''' <summary>
    ''' The document's own event args are passed on unchanged.
    ''' </summary>
    Private Sub _ActiveDocument_HeaderChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ActiveDocument.HeaderChanged
        RaiseEvent HeaderChanged(Me, e)
    End Sub

    Private Sub _ActiveDocument_FilenameChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ActiveDocument.FilenameChanged
        RaiseEvent FilenameChanged(Me, e)
    End Sub

    ''' <summary>
    ''' When the interest day method changes, the accounts are booked again from the journal as it
    ''' stands, without sorting, then the document is refreshed, which rebuilds suggestions and
    ''' raises DocLoaded as Refreshed, and finally Recalculated is raised.
    ''' </summary>
    Private Sub _ActiveDocument_ZinstageChanged(ByVal sender As Object, ByVal e As EventArgs) Handles _ActiveDocument.ZinstageChanged
        Me._ActiveDocument.AccountManager.ProcessSortedJournal(Me._ActiveDocument.Journal, Me._ActiveDocument.RegularPostings)
        Me.LoadDocument(Me._ActiveDocument, True)
        Dim e2 As New SessionFileEventArgs
        e2.Action = Session.DocActionEnum.Recalculated
        e2.document = Me._ActiveDocument
        e2.session = Me
        RaiseEvent Recalculated(Me, e2)
    End Sub
#End Region


    ''' <summary>
    ''' Derives a number from a user name and a password: each character adds (its zero-based
    ''' position plus its Asc code) Mod 13, so 0 to 12; the user name's sum is multiplied by 286 and
    ''' 117 added, then the password's characters are added the same way. Example: user 'AB' gives 0
    ''' + 67 Mod 13 = 2, then 2 * 286 + 117 = 689; password 'x' adds 120 Mod 13 = 3, giving 692. An
    ''' empty user name starts from 117.
    ''' </summary>
    Public Shared Function CalcPassword(ByVal username As String, ByVal password As String) As Long
        Dim i As Integer
        CalcPassword = 0
        Dim zeichen As String
        For i = 1 To Len(username)
            zeichen = Mid(username, i, 1)
            ' Asc gives the code-page value rather than AscW's Unicode value, so non-ASCII letters
            ' depend on the system code page.
            CalcPassword = CalcPassword + (i - 1 + Asc(zeichen)) Mod 13
        Next
        CalcPassword = CalcPassword * 286 + 117
        For i = 1 To Len(password)
            zeichen = Mid(password, i, 1)
            CalcPassword = CalcPassword + (i - 1 + Asc(zeichen)) Mod 13
        Next
    End Function

    ''' <summary>
    ''' Reads a claim XML file into a new Document by streaming through every node and dispatching
    ''' elements by name alone; nesting is not checked, so Hauptforderung inside Data is found like
    ''' any other tag. Each element's attributes are read by a matching helper. The current section,
    ''' the last posting and the last reference group are remembered between elements, so their
    ''' order in the file matters. Nothing comes back only for a non-claim file; any exception stops
    ''' reading, but the part already read is still calculated and returned clean.
    ''' </summary>
    Friend Shared Function OpenDocument367(filename As String, Optional password As String = "") As Document
        Dim IsFa367Doc As Boolean = False
        Dim actualSection As WhichSectionIsRead = WhichSectionIsRead.None 'Welchen Block lesen
        ' The filename given here becomes the document's file name.
        Dim NewDoc As New Document(filename)

        ' Set before reading so that a file without a Verzinsungstag attribute gets the configured
        ' default.
        NewDoc.Head.Verzinsungstag = Configuration.DefaultVerzinsungsTag

        Dim IsRegBuch As Boolean = False

        Dim xmlTextReader2 As New Xml.XmlTextReader(filename)
        ' With no resolver the reader fetches no external DTDs or entities.
        xmlTextReader2.XmlResolver = Nothing


        ' To keep track of the error location in the xml
        ' file if one has to be reported
        Dim actualPosting As JournalPosting = Nothing
        Dim actualRegularPosting As RegularPosting = Nothing
        Dim actualReferenceGroup As ReferenceGroup = Nothing

        ' Stays in force across elements: set by Gedruckt, Gespeichert or Mahnschreiben and read
        ' by each Benutzerdatum.
        Dim infoType As InfoTypes.InfoTypeEnum = InfoTypes.InfoTypeEnum.None
        ' Counts Schuldner elements, so the n-th Schuldner fills the n-th entry of SchuldnerListe.
        Dim actualAddresse As Integer = 0
        ' Any exception in here, including those the helpers throw for unreadable attribute
        ' values, ends reading at that element; the catch only reports it.
        Try
            With xmlTextReader2
                ' The reader visits every node in document order; the attribute helpers leave it
                ' on an attribute, from which the next Read moves on to the following node.
                While .Read
                    Select Case .NodeType
                        Case Xml.XmlNodeType.Element
                            'beginnt die Datei mit diesem Tag, ist es eine Forderungsaufstellung, ansonsten keine gültige Datei
                            If .Name = "Forderungsaufstellung" Then
                                IsFa367Doc = True
                            ' Backup elements are passed over wherever they appear, so a Backup
                            ' wrapper around the claim is accepted, while any other element before
                            ' Forderungsaufstellung rejects the file.
                            ElseIf .Name <> "Backup" Then
                                If Not IsFa367Doc Then
                                    Console.WriteLine("Fehler: Keine Forderungsaufstellung")
                                    ' The user is told directly by message box; the caller only
                                    ' sees Nothing.
                                    MsgBox("Die angegebene Datei (" & filename & ")ist keine Forderungsaufstellung!")
                                    .Close()
                                    Return Nothing
                                End If
                                Select Case .Name
                                    ' Kopfdaten and Head are containers; their children are
                                    ' dispatched on their own.
                                    Case "Kopfdaten", "Head"
                                    Case "Gläubiger", "Schuldner"
                                        'Adresse lesen
                                        Dim SaveAddresse As Adresse
                                        If (.Name = "Gläubiger") Then
                                            SaveAddresse = NewDoc.Head.Gläubiger
                                        Else
                                            ' Example: with an empty list each Schuldner appends a
                                            ' new address; if the list already holds one entry,
                                            ' the first Schuldner fills entry 0 and the second,
                                            ' finding Count 1 <= 1, appends one.
                                            If NewDoc.Head.SchuldnerListe.Count <= actualAddresse Then
                                                SaveAddresse = New Adresse("Schuldner")
                                                NewDoc.Head.SchuldnerListe.Add(SaveAddresse)
                                            End If
                                            SaveAddresse = NewDoc.Head.SchuldnerListe(actualAddresse)
                                            actualAddresse += 1
                                        End If
                                        ReadValuesAdresse(xmlTextReader2, SaveAddresse)
                                    Case "Buchungen"
                                        ' Sections are switched only by these start tags and never
                                        ' reset at an end tag, so postings keep going to the
                                        ' section named last.
                                        IsRegBuch = False
                                        actualSection = WhichSectionIsRead.Postings
                                    Case "RegelmaessigeBuchungen"
                                        IsRegBuch = True
                                        actualSection = WhichSectionIsRead.RegularPostings
                                    Case "VorliegendeBuchungen"
                                        IsRegBuch = False
                                        actualSection = WhichSectionIsRead.SuggestedPostings
                                    Case "RegelBuchung"
                                        ' A RegelBuchung outside RegelmaessigeBuchungen is logged
                                        ' and its attributes are not read.
                                        If actualSection = WhichSectionIsRead.RegularPostings Then
                                            ' Nothing comes back when the element has no
                                            ' attributes, and the previous regular posting is then
                                            ' no longer the target for reference groups.
                                            actualRegularPosting = ReadValuesRegularPosting(xmlTextReader2, NewDoc)
                                        Else
                                            reporting.WriteError("Fehler in der Datei: " & filename & ": Regelmäßige Buchung ohne Tag '<Regelmäßige Buchungen>'", Nothing)
                                        End If
                                    Case "Buchung"
                                        If actualSection = WhichSectionIsRead.Postings Then
                                            ' The posting is created and added to its list inside
                                            ' ReadValuesPosting and also kept here as the target
                                            ' for following reference groups.
                                            actualPosting = ReadValuesPosting(xmlTextReader2, NewDoc.Journal, NewDoc)
                                        ElseIf actualSection = WhichSectionIsRead.SuggestedPostings Then
                                            actualPosting = ReadValuesPosting(xmlTextReader2, NewDoc.SuggestedPostings, NewDoc)
                                        Else
                                            reporting.WriteError("Fehler in der Datei: " & filename & ": Buchung ohne Tag '<Buchungen>'", Nothing)
                                        End If
                                    Case "ReferenzGruppe"
                                        ' Attached below to the posting read last: the regular one
                                        ' inside RegelmaessigeBuchungen, otherwise the journal or
                                        ' suggested one.
                                        actualReferenceGroup = readValuesReferenceGroup(xmlTextReader2, NewDoc)
                                        If actualReferenceGroup Is Nothing Then
                                            Exit Select
                                        End If
                                        If IsRegBuch Then
                                            If Not IsNothing(actualRegularPosting) Then
                                                actualRegularPosting.AddReferenceGroup(actualReferenceGroup)
                                            Else
                                                reporting.ErrorMessage("Fehler in Server.OpenDocument367 : Referenzgruppe ohne aktive Buchung!", Nothing)
                                            End If
                                        Else
                                            If Not IsNothing(actualPosting) Then
                                                actualPosting.AddReferenceGroup(actualReferenceGroup)
                                            Else
                                                reporting.ErrorMessage("Fehler in Server.OpenDocument367 : Referenzgruppe ohne aktive Buchung!", Nothing)
                                            End If
                                        End If

                                    Case "Referenz"
                                        ' References attach to the reference group read last;
                                        ' their key combines that group's account group with the
                                        ' bezug value.
                                        If actualReferenceGroup IsNot Nothing Then
                                            Dim id As String = ""
                                            Dim amount As Decimal
                                            ' readReference throws on an unknown attribute, which
                                            ' ends reading of the whole file through the outer
                                            ' catch.
                                            readReference(xmlTextReader2, id, amount, NewDoc)
                                            If id = "" Then
                                                reporting.ErrorMessage("Fehler beim Lesen der ReferenceID (Bezug ist leer) in (StorageXML) Server.OpenDocument367()", Nothing)
                                            Else
                                                Try
                                                    reporting.Write("Sesion.OpenDocument367: actualReferenceGroup.AddReference(FA367, Account.CreateKey(actualReferenceGroup.Group, id), amount)")
                                                    actualReferenceGroup.AddReference(NewDoc, Account.CreateKey(actualReferenceGroup.Group, id), amount)
                                                Catch ex As Exception
                                                    reporting.ErrorMessage("Fehler bei Server.OpenDocument367() beim hinzufügen einer Referenz. Möglicherweise liegen hier inkonsistente Daten vor!", ex)
                                                End Try

                                            End If
                                        Else
                                            reporting.ErrorMessage("Fehler in Server.OpenDocument367: Referenz ohne Referenzgruppe!", Nothing)
                                        End If
                                    Case "Data"
                                        ' Data carries the header fields; Hauptforderung and
                                        ' FestgesetzteKosten inside it are handled by their own
                                        ' cases.
                                        ReadValuesData(xmlTextReader2, NewDoc.Head)
                                    Case "Info"
                                        'Do nothing. at the moment
                                    Case "Zinsverjährungshinweis"
                                        'Read the Information
                                        NewDoc.LastInterestExpriationMessage = ReadInterestExpiringMessageDate(xmlTextReader2)
                                    Case "FirstTime"
                                        'Check, if the error message has already been shown
                                        NewDoc.IsFirstTime = ReadFirstTime(xmlTextReader2)
                                    Case "Dokumente", "DokumentenLinks"
                                    Case "Mahnschreiben"
                                        ' Switches the info target so the following Benutzerdatum
                                        ' elements go to Info.Mahnschreiben.
                                        infoType = InfoTypes.InfoTypeEnum.Mahnschreiben
                                    Case "DokumentenLink"
                                        'Read the Information
                                        readDokumentenLink(xmlTextReader2, NewDoc.DocumentLinks)
                                    Case "Gebühren"
                                        readGebühren(xmlTextReader2, NewDoc.Gebuehren)
                                    Case "Anhaenge"
                                    Case "Anhang"
                                        ReadAnhang(xmlTextReader2, NewDoc.Dokumente.anhaenge)
                                    Case "Mahnung"
                                        ' Each Mahnung with a non-empty dateiname becomes one
                                        ' Mahnschreiben entry.
                                        ReadMahnung(xmlTextReader2, NewDoc.Dokumente.Mahnungen)
                                    Case "Benutzerdatum"
                                        ' infoType is set by the last Gedruckt, Gespeichert or
                                        ' Mahnschreiben tag seen and stays in force for every following
                                        ' Benutzerdatum until another such tag appears.
                                        Select Case infoType
                                            Case InfoTypes.InfoTypeEnum.Printed
                                                ReadValuesPrintedSaved(xmlTextReader2, NewDoc.Info.Printed)
                                            Case InfoTypes.InfoTypeEnum.Saved
                                                ReadValuesPrintedSaved(xmlTextReader2, NewDoc.Info.Saved)
                                            Case InfoTypes.InfoTypeEnum.Mahnschreiben
                                                ReadValuesPrintedSaved(xmlTextReader2, NewDoc.Info.Mahnschreiben)
                                            Case Else
                                                ' This throw is caught by the outer catch, so the
                                                ' rest of the file is not read.
                                                Throw New ApplicationException("Strukturfehler in " & filename & ": Element 'Benutzerdatum' ohne entsprechendes Info-Tag!")
                                        End Select
                                    Case "Hauptforderung", "FestgesetzteKosten"
                                        ' The main claim and the fixed costs get fixed IDs and
                                        ' posting types before their attributes are read, and
                                        ' ReadValuesZinsdaten does not touch either.
                                        If .Name = "Hauptforderung" Then
                                            With NewDoc.Head.Hauptforderung
                                                .PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
                                                .ID = "1"
                                            End With
                                            ReadValuesZinsdaten(xmlTextReader2, NewDoc.Head.Hauptforderung)
                                        ElseIf .Name = "FestgesetzteKosten" Then

                                            With NewDoc.Head.festgesetzteKosten
                                                .PostingType = PostingEnums.PostingTypeEnum.Zinsänderung
                                                .ID = "2"
                                            End With

                                            ReadValuesZinsdaten(xmlTextReader2, NewDoc.Head.festgesetzteKosten)

                                        End If

                                    Case Else
                                        Dim t As InfoTypes.InfoTypeEnum = Nothing
                                        ' Gedruckt and Gespeichert, in any letter case, arrive
                                        ' here and switch the info target; any other unknown tag
                                        ' is logged, yet its children are still read.
                                        If InfoTypes.ParseInfoType(.Name, t) Then
                                            infoType = t
                                        Else
                                            reporting.ErrorMessage("StorageXML:OpenDocument367: Illegaler Tag '" & .Name & "'", Nothing)
                                            Console.WriteLine("Fehler: ")
                                            Console.WriteLine("Elementname: " & .Name)
                                        End If
                                End Select
                            End If
                        Case Xml.XmlNodeType.EndElement
                            'Fehlerbehandlung
                            Select Case .Name
                                Case "Buchung"

                            End Select
                        ' Text and comment nodes are only echoed to the console.
                        Case Xml.XmlNodeType.Text
                            Console.WriteLine("Es folgt ein Text: " & .Value)
                        Case Xml.XmlNodeType.Comment
                            Console.WriteLine("Es folgt ein Kommentar: " & .Value)
                    End Select
                End While
                .Close()
            End With
        Catch ex As Exception
            reporting.ErrorMessage("StorageXML: Fehler im XML in OpenDocument367 (" & filename & ")", ex)
        End Try
        ' Runs even after a reading error, so a partly read document is still booked.
        Try
            CalculateDocument(NewDoc)
        Catch ex As Exception
            reporting.ErrorMessage("StorageXML: Fehler beim Neuberechnen in OpenDocument367 (" & filename & ")", ex)
        End Try

        ' Cleared only after calculation, and ResetDirty then discards the dirty state left by
        ' reading and booking.
        NewDoc.isLoading = False
        NewDoc.ResetDirty()
        Return NewDoc
    End Function

    Private Shared Sub readGebühren(ByVal xmlReader As Xml.XmlReader, ByVal gebuehren As Gebuehren)

    End Sub

    ''' <summary>
    ''' Order matters: references are resolved first, then the journal is sorted if needed, then
    ''' booked into accounts together with the regular postings, and only then is a temporary
    ''' posting created if needed, a failure of which is ignored. A booking error is rethrown to the
    ''' caller.
    ''' </summary>
    Public Shared Sub CalculateDocument(Document As Document)

        Document.Journal.ResolveReferences(Document)
        ' The sidecar check only writes a log line; nothing is loaded from it.
        If SidecarEnabled() Then
            DetectSidecar(Document.Filename)
        End If
        If Document.Journal.NeedsResort Then
            reporting.Write("Session.OpenDocument367 ruft jetzt Journal.Sort(NORMAL) auf ")
            Document.Journal.Sort(PostingEnums.PostingAddFlags.NORMAL)
        End If

        Try
            Document.AccountManager.ProcessSortedJournal(Document.Journal, Document.RegularPostings)
        Catch ex As Exception
            Throw ex
        End Try
        reporting.Write("Session.OpenDocument367 Dokument vollständig geöffnet")
        Try
            Document.CreateTemporaryPostingIfNeeded()
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Collects datum, vorlage, user id and dateiname from the attributes; only an element with a
    ''' non-empty dateiname becomes a Mahnschreiben, and an element without attributes adds nothing.
    ''' </summary>
    Private Shared Sub ReadMahnung(ByVal xmlRead As System.Xml.XmlReader, ByVal mahnungen As Mahnungen)
        With xmlRead
            Dim vorlage As String = ""
            Dim dateiname As String = ""
            If .AttributeCount > 0 Then
                Dim user As New DateUser(False)
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "datum"
                                    ' CType to Date follows the current culture and throws on text
                                    ' it cannot read, which ends the file read in OpenDocument367.
                                    user.date = CType(.Value, Date)
                                Case "vorlage"
                                    vorlage = .Value
                                Case "userid", "systemusername"
                                    user.User.UserID = .Value
                                Case "dateiname"
                                    dateiname = .Value
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)

                            End Select
                        End If
                    End If
                End While
                If dateiname <> "" Then
                    Dim m As New Documents.Mahnschreiben(mahnungen, vorlage, dateiname, user)
                    mahnungen.Mahnschreiben.Add(m)
                End If
            End If
        End With
    End Sub

    Private Shared Sub ReadAnhang(ByVal xmlRead As System.Xml.XmlReader, ByVal anhaenge As Anhaenge)

    End Sub

    ''' <summary>
    ''' Builds the link at the moment the createdon attribute is met, from the values of the
    ''' attributes read before it. Attributes after createdon are read into locals but not applied,
    ''' and an element without a non-empty createdon adds no link. The id attribute goes into path
    ''' and the path attribute into folder, which the DocumentLink constructor receives in that
    ''' order.
    ''' </summary>
    Private Shared Sub readDokumentenLink(ByVal xmlRead As System.Xml.XmlReader, ByVal documentLinks As DocumentLinks)
        Dim path As String = ""
        Dim folder As String = ""
        Dim createdBy As String = ""
        Dim createdOn As String = ""
        Dim memo As String = ""
        Dim filedatetime As String = ""
        Dim wiedervorlageText As String = ""
        Dim typ As String = ""
        Dim description As String = ""
        Dim druckenmitpdf As Boolean = False
        Dim selected_ As Boolean = False
        Dim Wiedervorlage As Date? = Nothing
        Dim filedatetime_ As Date? = Nothing
        Dim filesize As String = ""
        Dim filesizeLong As Long? = Nothing
        Dim pdftext As String = ""
        Dim filehash As String = ""

        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "id"
                                    path = .Value
                                Case "path"
                                    folder = .Value

                                Case "typ"
                                    typ = .Value

                                Case "beschreibung"
                                    description = .Value

                                Case "selected"
                                    ' CBool throws on text that is neither a boolean nor a number.
                                    If CBool(.Value) = True Then
                                        selected_ = True
                                    End If

                                Case "pdftext"
                                    pdftext = .Value

                                Case "druckenmitpdf"
                                    druckenmitpdf = CBool(.Value)

                                Case "memo"
                                    memo = .Value

                                Case "filedatetime"
                                    filedatetime = .Value
                                    ' Dates and sizes are converted only when IsDate or IsNumeric
                                    ' accept the text; otherwise they stay Nothing.
                                    If IsDate(filedatetime) Then
                                        filedatetime_ = CType(filedatetime, Date)
                                    End If
                                Case "wiedervorlage"
                                    wiedervorlageText = .Value
                                    If IsDate(wiedervorlageText) Then
                                        Wiedervorlage = CType(wiedervorlageText, Date)
                                    End If

                                Case "filehash"
                                    filehash = .Value

                                Case "filesize"
                                    filesize = .Value
                                    If IsNumeric(filesize) Then
                                        filesizeLong = CLng(filesize)
                                    End If

                                Case "createdby"
                                    createdBy = .Value

                                Case "createdon"
                                    createdOn = .Value
                                    Dim d As Date? = Nothing
                                    If IsDate(createdOn) Then
                                        d = CType(createdOn, Date)
                                    End If
                                    ' d stays Nothing when createdon is not a readable date, but
                                    ' the link is still added.
                                    Dim dokl As New DocumentLink(Nothing, folder, path, description, createdBy, d, filedatetime_, filesizeLong, filehash)
                                    dokl.Selected = selected_
                                    dokl.DruckenMitPDF = druckenmitpdf
                                    dokl.Typ = typ
                                    dokl.Wiedervorlage = Wiedervorlage
                                    dokl.PdfText = pdftext
                                    dokl.Memo = memo
                                    documentLinks.Add(dokl)

                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Copies known attributes onto the address by case-insensitive name; empty attributes leave
    ''' the existing value, and unknown names are only echoed to the console.
    ''' </summary>
    Private Shared Sub ReadValuesAdresse(ByVal xmlRead As System.Xml.XmlReader, ByVal adresse As Adresse)
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "an"
                                    adresse.An = .Value
                                Case "name2"
                                    adresse.Name2 = .Value
                                Case "titel"
                                    adresse.Titel = .Value
                                Case "vorname"
                                    adresse.Vorname = .Value
                                Case "name"
                                    adresse.Name = .Value
                                Case "debitor"
                                    adresse.Debitor = .Value
                                Case "zusatz"
                                    adresse.Zusatz = .Value
                                Case "zuhaenden"
                                    adresse.zuHaenden = .Value
                                Case "strasse"
                                    adresse.Strasse = .Value
                                Case "plz"
                                    adresse.PLZ = .Value
                                Case "ort"
                                    adresse.Ort = .Value
                                Case "land"
                                    adresse.Land = .Value
                                Case "email"
                                    adresse.EMail = .Value
                                Case "zeichen"
                                    adresse.Zeichen = .Value
                                Case "gesetzlichervertreter"
                                    adresse.GesetzlicherVertreter = .Value
                                Case "iban"
                                    adresse.IBAN = .Value
                                Case "kontoinhaber"
                                    adresse.KontoInhaber = .Value
                                Case "vorsteuerabzug"
                                    ' A positive number turns the flag on; any value XVal rates at
                                    ' zero or below turns it off.
                                    If Toolbox.Tools.XVal(.Value) > 0 Then
                                        adresse.VorsteuerAbzug = True
                                    Else
                                        adresse.VorsteuerAbzug = False
                                    End If
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Each element with attributes adds one DateUser to the given list, in file order; which list
    ''' OpenDocument367 passes depends on the last info tag met.
    ''' </summary>
    Private Shared Sub ReadValuesPrintedSaved(ByVal xmlRead As System.Xml.XmlReader, ByVal infoPath As System.Collections.Generic.List(Of GARDALOR.EVVONEX.DocServer.DateUser))
        With xmlRead
            If .AttributeCount > 0 Then
                Dim n As New DateUser(False)
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "datum"
                                    n.date = CType(.Value, Date)
                                Case "name"
                                    n.User.ShortName = .Value
                                Case "fullname"
                                    n.User.FullName = .Value
                                Case "nlkurz"
                                    n.User.NlKurz = .Value
                                Case "erledigt"
                                    ' CType to Boolean accepts True or False text and numbers, and
                                    ' throws otherwise.
                                    n.User.erledigt = CType(.Value, Boolean)
                                Case "userid", "systemusername"
                                    n.User.UserID = .Value
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
                infoPath.Add(n)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Always creates and adds one posting, even for an element without attributes; it is added to
    ''' the given list with the XMLREADING flag only after all attributes are applied.
    ''' </summary>
    Private Shared Function ReadValuesPosting(ByVal xmlRead As System.Xml.XmlReader, ByVal journal As Journal(Of JournalPosting), ByVal document As Document) As JournalPosting

        Dim newPosting As JournalPosting = PostingFactory.CreateEmptyJournalPosting(document, False)
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "id"
                                    newPosting.ID = .Value
                                Case "forderungsdatum"
                                    ' forderungsdatum fills DateDebit, the date
                                    ' NewSimulationDocument compares for debit postings instead of
                                    ' datum.
                                    newPosting.DateDebit = CType(.Value, Date)
                                Case "reminderdate"
                                    newPosting.ReminderDate = CType(.Value, Date)
                                Case "datum"
                                    newPosting.Date = CType(.Value, Date)
                                Case "bezeichnung"
                                    newPosting.Text = .Value
                                Case "buchungstyp"
                                    newPosting.PostingType = PostingEnums.GetBuchungsTyp(.Value)
                                Case "memo"
                                    newPosting.Memo = .Value
                                Case "zinssatz"
                                    newPosting.InterestRateValue = .Value
                                Case "zinsmodus"
                                    ' Only EZB and NONE, in any letter case, are recognised; every
                                    ' other text, e.g. 'FIX', gives Fixed.
                                    Select Case UCase(.Value)
                                        Case "EZB"
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.EZB
                                        Case "NONE"
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.None
                                        Case Else
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.Fixed
                                    End Select
                                Case "betrag"
                                    newPosting.Amount = .Value
                                Case "belegnummer"
                                    newPosting.BelegNummer = .Value

                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
            End If
        End With
        journal.Add(newPosting, PostingEnums.PostingAddFlags.XMLREADING)
        Return newPosting
    End Function


    ''' <summary>
    ''' Returns Nothing and adds nothing when the element has no attributes; otherwise the posting
    ''' is added to the document's regular postings after all attributes are read.
    ''' </summary>
    Private Shared Function ReadValuesRegularPosting(xmlRead As XmlReader, document As Document) As RegularPosting

        With xmlRead
            If .AttributeCount > 0 Then
                Dim newPosting As RegularPosting = PostingFactory.CreateEmptyRegularPosting(document)
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "aktiv"
                                    newPosting.Repitition.Active = CType(.Value, Boolean)
                                Case "buchungstyp"
                                    newPosting.PostingType = PostingEnums.GetBuchungsTyp(.Value)
                                Case "id"
                                    newPosting.ID = .Value
                                Case "beginn"
                                    ' beginn sets the next due date of the repetition and ende its
                                    ' last date.
                                    newPosting.Repitition.NextDate = CType(.Value, Date)
                                Case "ende"
                                    newPosting.Repitition.LastDate = CType(.Value, Date)
                                Case "memo"
                                    newPosting.Memo = .Value
                                Case "bezeichnung"
                                    newPosting.Text = .Value
                                Case "zinssatz"
                                    newPosting.InterestRateValue = .Value
                                Case "zinsmodus"
                                    Select Case UCase(.Value)
                                        Case "EZB"
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.EZB
                                        Case "NONE"
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.None
                                        Case Else
                                            newPosting.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.Fixed
                                    End Select
                                Case "betrag"
                                    newPosting.Amount = .Value
                                Case "laufenderbetrag"

                                Case "letzterbetrag"

                                Case "interval"
                                    ' The stored number is cast straight to DateInterval.
                                    newPosting.Repitition.Cycle = CType(CType(.Value, Integer), DateInterval)

                                Case "intervaleinheiten"
                                    newPosting.Repitition.CycleUnits = CType(.Value, Integer)

                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
                document.RegularPostings.Add(newPosting, PostingEnums.PostingAddFlags.XMLREADING)
                Return newPosting
            Else
                xmlRead = Nothing
                Return Nothing
            End If
        End With
    End Function

    ''' <summary>
    ''' Always returns a group bound to the document's account manager; of its attributes only
    ''' bezug, which selects the account group, and id are applied.
    ''' </summary>
    Private Shared Function readValuesReferenceGroup(ByVal xmlReader As Xml.XmlReader, ByVal doc As Document) As ReferenceGroup
        Dim refGroup As New ReferenceGroup(doc.AccountManager)

        With xmlReader
            If .AttributeCount > 0 Then
                Dim newPosting As RegularPosting = PostingFactory.CreateEmptyRegularPosting(doc)
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "bezug"
                                    refGroup.Group = AccountGroup.GetAccountGroup(.Value)
                                Case "id"
                                    refGroup.SetID(.Value)
                                Case "betrag"
                                    ' nicht initialisieren
                                Case "modus"
                                    Select Case UCase(.Value)
                                        Case "ALLE"
                                        Case Else
                                    End Select
                                Case Else
                            End Select
                        End If
                    End If
                End While
            End If
        End With
        Return refGroup
    End Function

    ''' <summary>
    ''' Hands back the bezug text and the amount through ByRef parameters; a missing bezug leaves ID
    ''' empty, which the caller reports, and any other non-empty attribute throws.
    ''' </summary>
    Private Shared Sub readReference(ByVal xmlReader As Xml.XmlReader, ByRef ID As String, ByRef Amount As Decimal, ByVal document As Document)
        With xmlReader
            If .AttributeCount > 0 Then
                Dim newPosting As RegularPosting = PostingFactory.CreateEmptyRegularPosting(document)
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "bezug"
                                    ID = .Value
                                Case "betrag"
                                    ' CType to Decimal follows the current culture's separators.
                                    Amount = CType(.Value, Decimal)
                                Case Else
                                    Throw (New ApplicationException("Ungültiges Attribut bei Referenz in ReadReadreference: "))
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Decides on the first non-empty attribute only: value gives its boolean, any other name gives
    ''' False, and an element without usable attributes falls through to the default False.
    ''' </summary>
    Private Shared Function ReadFirstTime(ByVal xmlRead As System.Xml.XmlReader) As Boolean
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "value"
                                    Return CType(.Value, Boolean)

                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                                    Return False
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Function

    ''' <summary>
    ''' Same pattern with datum: a readable date is returned, any other first attribute or none at
    ''' all gives Nothing.
    ''' </summary>
    Private Shared Function ReadInterestExpiringMessageDate(ByVal xmlRead As System.Xml.XmlReader) As Date?
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "datum"
                                    If Len(Trim(.Value)) > 0 Then
                                        Return CType(.Value, Date)
                                    Else
                                        Return Nothing
                                    End If
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                                    Return Nothing
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Function


    ''' <summary>
    ''' Marks the header as loading while attributes are applied, and only when there are
    ''' attributes; the flag is cleared at the end either way.
    ''' </summary>
    Private Shared Sub ReadValuesData(ByVal xmlRead As System.Xml.XmlReader, ByVal Data As Kopfdaten)
        With xmlRead
            If .AttributeCount > 0 Then
                Data.IsLoading = True
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "zinstage"
                                    ' XmlWrite stores the method's number (360, 361, 362, 365),
                                    ' which is taken back as it is. Any other number gives act_act,
                                    ' and text that is not a number throws.
                                    If [Enum].IsDefined(GetType(Kopfdaten.Zinsmethode), CType(.Value, Integer)) Then
                                        Data.Zinstage = CType(CType(.Value, Integer), Kopfdaten.Zinsmethode)
                                    Else
                                        Data.Zinstage = Kopfdaten.Zinsmethode.act_act
                                    End If
                                ' XmlWrite stores the enum's name, e.g. TagDerZahlung, compared
                                ' here lower-cased; anything else gives the configured default.
                                Case "verzinsungstag"
                                    If .Value.ToLower = "tagderzahlung" Then
                                        Data.Verzinsungstag = Configuration.VerzinsungsTag.TagDerZahlung
                                    ElseIf .Value.ToLower = "tagderfaelligkeit" Then
                                        Data.Verzinsungstag = Configuration.VerzinsungsTag.TagDerFaelligkeit
                                    Else
                                        Data.Verzinsungstag = Configuration.DefaultVerzinsungsTag
                                    End If
                                ' mieternummer and tlgnr fill the same field, so whichever comes
                                ' later in the element wins.
                                Case "mieternummer"
                                    Data.Mieternummer = .Value
                                Case "tlgnr"
                                    Data.Mieternummer = .Value
                                Case "vanr"
                                    Data.VaNr = .Value
                                Case "vertragsnummer"
                                    Data.VertragsNummer = .Value
                                Case "objekt"
                                    Data.Objekt = .Value
                                Case "objektsuchdaten"
                                    Data.ObjektSuchdaten = .Value
                                Case "aktenzeichen"
                                    Data.Aktenzeichen = .Value
                                ' Both spellings are accepted; XmlWrite writes 'Währung', which
                                ' LCase turns into 'währung'.
                                Case "waehrung", "währung"
                                    Data.Waehrung = .Value
                                Case "insachen"
                                    Data.InSachen = .Value
                                Case "memo"
                                    Data.Memo = .Value
                                Case "aktepfad"
                                    Data.AktePfad = .Value

                                ' WVL is set only from a readable date and errors are swallowed,
                                ' so a bad value leaves the field unchanged.
                                Case "wvl"
                                    Try
                                        If .Value IsNot Nothing AndAlso .Value <> "" Then
                                            If IsDate(.Value) Then
                                                Data.WVL = CType(.Value, Date)
                                            End If
                                        End If
                                    Catch ex As Exception
                                    End Try
                                Case "mahnstufe"
                                    Try
                                        Data.Mahnstufe = .Value

                                    Catch ex As Exception

                                    End Try
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
            End If

        End With
        Data.IsLoading = False

    End Sub

    ''' <summary>
    ''' Fills the main claim or the fixed costs; zinsmodus also takes 'ÜB' for EZB, compared after
    ''' UCase, and every other text gives Fixed.
    ''' </summary>
    Private Shared Sub ReadValuesZinsdaten(ByVal xmlRead As System.Xml.XmlReader, ByVal zinsData As InterestedAmount)
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute
                    If Not IsNothing(.Name) AndAlso .Name <> "" Then
                        If Not IsNothing(.Value) AndAlso .Value <> "" Then
                            Select Case LCase(.Name)
                                Case "betrag"
                                    ' Conversion follows the current culture and throws on bad
                                    ' text, ending the file read.
                                    Dim d As Decimal = CType(.Value, Decimal)
                                    zinsData.Amount = d
                                Case "zinsmodus"
                                    Select Case UCase(.Value)
                                        Case "ÜB", "EZB"
                                            zinsData.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.EZB
                                        Case "NONE"
                                            zinsData.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.None
                                        Case Else
                                            zinsData.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.Fixed
                                    End Select
                                Case "zinssatz"
                                    zinsData.InterestRateValue = .Value
                                Case Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                            End Select
                        End If
                    End If
                End While
            End If
        End With
    End Sub

    ''' <summary>
    ''' Keeps the characters of str that appear in validchars, in their order, e.g. ('12.3a',
    ''' '0123456789') gives '123'; an empty validchars gives an empty result.
    ''' </summary>
    Private Shared Function charonly(ByVal str As String, ByVal validchars As String) As String
        charonly = ""
        For i As Integer = 1 To str.Length
            If InStr(validchars, Mid(str, i, 1)) > 0 Then
                charonly += Mid(str, i, 1)
            End If
        Next
    End Function

    ''' <summary>
    ''' Writes a journal dump and an accounts dump next to the document's file. The Static counter
    ''' persists across all calls; increase False reuses the last number and so overwrites the
    ''' previous pair. Example: 'C:\A\akte.367' on the first increasing call gives
    ''' 'C:\A\akte.1.journal.dump.367.xml' and 'C:\A\akte.1.accounts.dump.367.xml'.
    ''' </summary>
    Public Shared Sub DebugDump(fa367Doc As Document, Optional ByVal increase As Boolean = True)
        'creating an accout dump
        Static i As Integer = 0
        Dim a As String
        Dim j As String
        reporting.Write("Session.DebugDump(" & fa367Doc.Filename & ")")
        Dim f As String = fa367Doc.Filename
        If increase Then i += 1
        a = System.IO.Path.ChangeExtension(f, "." & i & ".journal.dump.367.xml")
        reporting.Write("Session.DebugDump: XMLWrite(" & a & ")")
        XmlDumpJournal(a, fa367Doc)

        j = System.IO.Path.ChangeExtension(f, "." & i & ".accounts.dump.367.xml")
        reporting.Write("Session.DebugDump: XMLDumpAccounts(" & j & ")")
        XmlDumpAccounts(j, fa367Doc)

    End Sub

    ''' <summary>
    ''' Writes a UTF-16 diagnostic file: time, version and settings, then the document's overall
    ''' debit, credit and balance and, per account group, its accounts by date with each account
    ''' posting. If the file cannot be created the dump is skipped with a log line.
    ''' </summary>
    Public Shared Sub XmlDumpAccounts(ByVal filename As String, fa367Doc As Document)
        reporting.Write("Session.XMLDumpAccounts(" & filename & ")")
        Dim myEncoding As Text.UnicodeEncoding = New Text.UnicodeEncoding()
        Dim xmlObj As System.Xml.XmlTextWriter
        Dim myBalance As AccountPostingAmounts
        Try
            xmlObj = New Xml.XmlTextWriter(filename, myEncoding)
        Catch ex As Exception
            reporting.Write("Session.XMLDumpAccounts: Fehler bei XmlObj = Xml.XmlTextWriter(" & filename & ")")
            Exit Sub
        End Try

        With xmlObj
            .Formatting = Xml.Formatting.Indented
            .Indentation = 4
            reporting.Write("Session.XMLDumpAccounts: WriteStartDocument()")
            .WriteStartDocument()
            reporting.Write("Session.XMLDumpAccounts: WriteStartDocument()")
            .WriteStartElement("Forderungsaufstellung-Account-DUMP")
            .WriteStartElement("General")
            .WriteStartElement("Timestamp")
            .WriteAttributeString("Value", Now())
            .WriteEndElement()
            .WriteStartElement("Version")
            .WriteAttributeString("Value", My.Application.Info.Version.ToString)
            .WriteEndElement()
            .WriteEndElement()
            .WriteStartElement("Settings")
            .WriteStartElement("ConfigFileName")
            .WriteAttributeString("Value", Configuration.ConfigFileName)
            .WriteEndElement()
            .WriteStartElement("EZBFileName")
            .WriteAttributeString("Value", Configuration.EzbFileName)
            .WriteEndElement()
            .WriteStartElement("HelpFileName")
            .WriteAttributeString("Value", Configuration.HelpFile)
            .WriteEndElement()
            .WriteStartElement("DefaultAdresse")
            Configuration.DefaultGläubiger.XmlWriteElement(xmlObj)
            .WriteEndElement()
            .WriteStartElement("FormatBetrag")
            .WriteAttributeString("Value", Configuration.FormatBetrag)
            .WriteEndElement()
            .WriteStartElement("Currency")
            .WriteAttributeString("Value", Configuration.Currency)
            .WriteEndElement()
            .WriteStartElement("FormatDatum")
            .WriteAttributeString("Value", Configuration.FormatDatum)
            .WriteEndElement()
            .WriteStartElement("BaseRateTextShort")
            .WriteAttributeString("Value", Configuration.BaseRateTextShort)
            .WriteEndElement()
            .WriteStartElement("BaseRateTextLong")
            .WriteAttributeString("Value", Configuration.BaseRateTextLong)
            .WriteEndElement()
            .WriteEndElement()
            .WriteStartElement("AccountGroups")
            .WriteAttributeString("Count", fa367Doc.AccountManager.GetAccountGroups.Count.ToString)
            ' The sum over all groups gives the totals written on AccountGroups.
            myBalance = fa367Doc.AccountManager.Sum(AccountGroup.AccountGroupEnum.All, False)
            .WriteAttributeString("Soll", Format(myBalance.Debit, Configuration.FormatBetrag))
            .WriteAttributeString("Haben", Format(myBalance.Credit, Configuration.FormatBetrag))
            .WriteAttributeString("Saldo", Format(myBalance.Balance, Configuration.FormatBetrag))

            ' Walks the group enum numerically from General up to 5, fetching each group from the
            ' account manager.
            For grp As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.General To CType(5, AccountGroup.AccountGroupEnum)
                Dim e As AccountGroup = fa367Doc.AccountManager.GetAccountGroup(grp)
                .WriteStartElement("Group")
                .WriteAttributeString("Name", [Enum].GetName(GetType(AccountGroup.AccountGroupEnum), e.Group))
                .WriteAttributeString("ID", e.ID)
                myBalance = e.Sum(False)
                .WriteAttributeString("Soll", Format(myBalance.Debit, Configuration.FormatBetrag))
                .WriteAttributeString("Haben", Format(myBalance.Credit, Configuration.FormatBetrag))
                .WriteAttributeString("Saldo", Format(myBalance.Balance, Configuration.FormatBetrag))

                .WriteStartElement("Accounts")
                .WriteAttributeString("Count", e.GetAccountsByDate.Count.ToString)

                For Each acc As Account In e.GetAccountsByDate
                    .WriteStartElement("Account")
                    .WriteAttributeString("ID", acc.Key.AccountID)
                    .WriteAttributeString("Date", Format(acc.Date, Configuration.FormatDatum))
                    .WriteAttributeString("SOll", Format(acc.BalanceResult.Debit, Configuration.FormatBetrag))
                    .WriteAttributeString("HABEN", Format(acc.BalanceResult.Credit, Configuration.FormatBetrag))
                    .WriteAttributeString("Saldo", Format(acc.BalanceResult.Balance, Configuration.FormatBetrag))

                    .WriteStartElement("AccountPostings")
                    .WriteAttributeString("Count", acc.AccountPostings.Count.ToString)

                    For Each accPos As AccountPosting In acc.AccountPostings
                        .WriteStartElement("AccPosting")
                        .WriteAttributeString("ID", accPos.ID)
                        .WriteAttributeString("Date", Format(accPos.Date, Configuration.FormatDatum))
                        .WriteAttributeString("Text", accPos.Text)
                        .WriteAttributeString("SOll", Format(accPos.Debit, Configuration.FormatBetrag))
                        .WriteAttributeString("HABEN", Format(accPos.Credit, Configuration.FormatBetrag))
                        ' Interest attributes appear only for postings with an interest value of
                        ' non-zero type; EZB ones are labelled EZB, all others FIXED.
                        If accPos.InterestValue IsNot Nothing AndAlso accPos.InterestValue.InterestType <> 0 Then
                            .WriteAttributeString("Zinssatz", Format(accPos.InterestValue.InterestRateValue, "0.00"))
                            If accPos.InterestValue.InterestType = GARDALOR.FA367.DocServer.InterestValue.InterestModeEnum.EZB Then
                                .WriteAttributeString("Zinsmodus", "EZB")
                            ElseIf accPos.InterestValue.InterestType = 0 Then
                                .WriteAttributeString("Zinsmodus", "NONE")
                            Else
                                .WriteAttributeString("Zinsmodus", "FIXED")
                            End If
                            .WriteAttributeString("EZB-Zinssatz", Format(accPos.InterestValue.EzbValue, "0.00"))
                        End If
                        .WriteEndElement()
                    Next
                    .WriteEndElement()

                    .WriteEndElement()
                Next

                .WriteEndElement()
                .WriteEndElement()
            Next

            .WriteEndElement()
            .WriteEndElement()
            .WriteEndDocument()


            .Close()
        End With
    End Sub

    ''' <summary>
    ''' Writes the journal in the claim file layout plus, per posting, its computed NewInterests,
    ''' Consumption and Rests for every account group, for comparing calculations. Unlike XmlWrite
    ''' it includes temporary postings and leaves out suggested postings, documents and several
    ''' header and info fields.
    ''' </summary>
    Public Shared Sub XmlDumpJournal(ByVal filename As String, Fa367 As Document)

        Dim myEncoding As Text.UnicodeEncoding = New Text.UnicodeEncoding()

        Dim xmlObj As New XmlTextWriter(filename, myEncoding)
        With xmlObj
            .Formatting = Xml.Formatting.Indented
            .Indentation = 4
            .WriteStartDocument()
            .WriteStartElement("Forderungsaufstellung")

            Dim ad As Adresse = Fa367.Head.Gläubiger
            .WriteStartElement("Kopfdaten")
            ad.XmlWriteElement(xmlObj)
            Fa367.Head(0).XmlWriteElement(xmlObj)
            .WriteStartElement("Data")
            .WriteAttributeString("Zinstage", CType(Fa367.Head.Zinstage, Integer))
            .WriteAttributeString("Aktenzeichen", Fa367.Head.Aktenzeichen)
            .WriteAttributeString("InSachen", Fa367.Head.InSachen)
            .WriteAttributeString("Währung", Fa367.Head.Waehrung)
            .WriteAttributeString("Memo", Fa367.Head.Memo)
            .WriteAttributeString("Aktepfad", Fa367.Head.AktePfad)
            .WriteAttributeString("Objekt", Fa367.Head.Objekt)
            .WriteAttributeString("ObjektSuchdaten", Fa367.Head.ObjektSuchdaten)
            .WriteAttributeString("Vertragsnummer", Fa367.Head.VertragsNummer)
            .WriteAttributeString("Mieternummer", Fa367.Head.Mieternummer)
            .WriteStartElement("Hauptforderung")
            Fa367.Head.Hauptforderung.xmlWriteAttributes(xmlObj)
            .WriteEndElement()
            .WriteStartElement("FestgesetzteKosten")
            CType(Fa367.Head.festgesetzteKosten, InterestValue).xmlWriteAttributes(xmlObj)
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .WriteStartElement("Info")

            .WriteStartElement("Gedruckt")
            For Each dtime As DateUser In Fa367.Info.Printed
                dtime.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()
            ' The current user and time are appended to the document's Saved list before it is
            ' written, as in XmlWrite.
            Dim userTime As DateUser = New DateUser(Now, _CurrentUser)
            Fa367.Info.Saved.Add(userTime)
            .WriteStartElement("Gespeichert")
            For Each dtime As DateUser In Fa367.Info.Saved
                dtime.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()

            .WriteEndElement()

            .WriteStartElement("Buchungen")
            If Fa367.Journal.NeedsResort Then
                Fa367.Journal.Sort()
            End If
            For Each pos As JournalPosting In Fa367.Journal.GetAllListEntries
                pos.XmlWriteElement(xmlObj)
                .WriteStartElement("NewInterests")
                ' One child per value of AccountGroupEnum, named after that value.
                For Each tp As AccountGroup.AccountGroupEnum In [Enum].GetValues(GetType(AccountGroup.AccountGroupEnum))
                    .WriteStartElement(tp.ToString)
                    ' NewInterests and Rests are written negated, Consumption as it stands.
                    .WriteAttributeString("Value", Display.FormatDec(-pos.NewInterests.Value(tp).Balance, False))
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteStartElement("Consumption")
                .WriteAttributeString("ConsumptionValue", Display.FormatDec(pos.ConsumptionValue, False))
                For Each tp As AccountGroup.AccountGroupEnum In [Enum].GetValues(GetType(AccountGroup.AccountGroupEnum))
                    .WriteStartElement(tp.ToString)
                    .WriteAttributeString("Value", Display.FormatDec(pos.ConsumptionList.Value(tp).Balance, False))
                    .WriteEndElement()
                Next
                .WriteEndElement()
                .WriteStartElement("Rests")
                .WriteAttributeString("RestValue", Format(pos.RestValue.Balance, Configuration.FormatBetrag))
                For Each tp As AccountGroup.AccountGroupEnum In [Enum].GetValues(GetType(AccountGroup.AccountGroupEnum))
                    .WriteStartElement(tp.ToString)
                    .WriteAttributeString("Value", Display.FormatDec(-pos.RestList.Value(tp).Balance, False))
                    .WriteEndElement()
                Next
                .WriteEndElement()
            Next
            .WriteEndElement()

            .WriteStartElement("RegelmaessigeBuchungen")
            For Each posr As RegularPosting In Fa367.RegularPostings.GetAllListEntries
                posr.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()

            .WriteEndElement()

            .Close()

        End With
    End Sub

    ''' <summary>
    ''' Writes the claim file in the layout OpenDocument367 reads: Kopfdaten with Data, then Info,
    ''' Buchungen, RegelmaessigeBuchungen, VorliegendeBuchungen, Dokumente and the document links.
    ''' The file is UTF-16 and overwritten if present. With saveCopyAs False the document becomes
    ''' clean and takes the new file name.
    ''' </summary>
    Public Shared Sub XmlWrite(ByVal filename As String, ByVal fa367Doc As Document, Optional ByVal saveCopyAs As Boolean = False)
        Dim myEncoding As Text.UnicodeEncoding = New Text.UnicodeEncoding()

        Dim xmlObj As New Xml.XmlTextWriter(filename, myEncoding)
        With xmlObj

            .Formatting = Xml.Formatting.Indented
            .Indentation = 4
            .WriteStartDocument()
            .WriteStartElement("Forderungsaufstellung")

            Dim ad As Adresse = fa367Doc.Head.Gläubiger
            .WriteStartElement("Kopfdaten")
            ad.XmlWriteElement(xmlObj)
            fa367Doc.Head(0).XmlWriteElement(xmlObj)
            .WriteStartElement("Data")
            ' The method is written as its number, which the reader maps back through the
            ' Zinsmethode enum.
            .WriteAttributeString("Zinstage", CType(fa367Doc.Head.Zinstage, Integer))
            .WriteAttributeString("Verzinsungstag", fa367Doc.Head.Verzinsungstag.ToString)
            .WriteAttributeString("Aktenzeichen", fa367Doc.Head.Aktenzeichen)
            .WriteAttributeString("InSachen", fa367Doc.Head.InSachen)
            .WriteAttributeString("Währung", fa367Doc.Head.Waehrung)
            .WriteAttributeString("Memo", fa367Doc.Head.Memo)
            .WriteAttributeString("Aktepfad", fa367Doc.Head.AktePfad)
            .WriteAttributeString("Objekt", fa367Doc.Head.Objekt)
            .WriteAttributeString("ObjektSuchdaten", fa367Doc.Head.ObjektSuchdaten)
            .WriteAttributeString("Vertragsnummer", fa367Doc.Head.VertragsNummer)
            .WriteAttributeString("Mieternummer", fa367Doc.Head.Mieternummer)
            .WriteAttributeString("VaNr", fa367Doc.Head.VaNr)
            If fa367Doc.Head.WVL IsNot Nothing Then
                ' Written only when set, in dd.MM.yyyy form; the reader takes it back through
                ' IsDate.
                .WriteAttributeString("WVL", Format(fa367Doc.Head.WVL, "dd.MM.yyyy"))
            End If
            If fa367Doc.Head.Mahnstufe IsNot Nothing AndAlso fa367Doc.Head.Mahnstufe <> "" Then
                .WriteAttributeString("Mahnstufe", fa367Doc.Head.Mahnstufe)
            End If
            .WriteStartElement("Hauptforderung")
            fa367Doc.Head.Hauptforderung.xmlWriteAttributes(xmlObj)
            .WriteEndElement()
            .WriteStartElement("FestgesetzteKosten")
            CType(fa367Doc.Head.festgesetzteKosten, InterestValue).xmlWriteAttributes(xmlObj)
            .WriteEndElement()
            .WriteEndElement()

            .WriteEndElement()
            .WriteStartElement("Info")
            .WriteStartElement("Zinsverjährungshinweis")
            ' An unset date becomes empty text, which the reader's empty-value guard skips, so it
            ' reads back as Nothing.
            .WriteAttributeString("Datum", fa367Doc.LastInterestExpriationMessage.ToString)
            .WriteEndElement()
            .WriteStartElement("FirstTime")
            ' Written as True or False text, which ReadFirstTime converts back.
            .WriteAttributeString("Value", fa367Doc.IsFirstTime.ToString)
            .WriteEndElement()
            .WriteStartElement("Gedruckt")
            For Each dtime As DateUser In fa367Doc.Info.Printed
                dtime.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()
            ' Every save adds the current user and time to Info.Saved before writing, so the file
            ' lists this save too; this happens for a copy as well.
            Dim userTime As DateUser = New DateUser(Now, _CurrentUser)
            fa367Doc.Info.Saved.Add(userTime)
            .WriteStartElement("Gespeichert")
            For Each dtime As DateUser In fa367Doc.Info.Saved
                dtime.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()
            ' Written even when empty; on reading, its tag switches the info target for the
            ' DateUser entries inside it.
            .WriteStartElement("Mahnschreiben")
            For Each dtime As DateUser In fa367Doc.Info.Mahnschreiben
                dtime.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()

            .WriteEndElement()

            .WriteStartElement("Buchungen")
            ' Sorting first keeps the file in journal order; temporary postings are not written.
            If fa367Doc.Journal.NeedsResort Then
                fa367Doc.Journal.Sort()
            End If
            For Each pos As JournalPosting In fa367Doc.Journal.GetAllListEntries
                If Not pos.IsTemporary Then
                    pos.XmlWriteElement(xmlObj)
                End If

            Next
            .WriteEndElement()

            .WriteStartElement("RegelmaessigeBuchungen")
            For Each posr As RegularPosting In fa367Doc.RegularPostings.GetAllListEntries
                posr.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()

            .WriteStartElement("VorliegendeBuchungen")
            For Each pos2 As JournalPosting In fa367Doc.SuggestedPostings.GetAllListEntries
                pos2.XmlWriteElement(xmlObj)
            Next
            .WriteEndElement()

            ' The Dokumente element is written whenever its container exists, its Mahnschreiben
            ' and Anhaenge parts only when they are non-empty.
            If fa367Doc.Dokumente IsNot Nothing Then
                .WriteStartElement("Dokumente")
                If fa367Doc.Dokumente.Mahnungen IsNot Nothing AndAlso
                   fa367Doc.Dokumente.Mahnungen.Mahnschreiben IsNot Nothing AndAlso
                   fa367Doc.Dokumente.Mahnungen.Mahnschreiben.Count > 0 Then
                    .WriteStartElement("Mahnschreiben")
                    For Each ms As Documents.Mahnschreiben In fa367Doc.Dokumente.Mahnungen.Mahnschreiben
                        ms.XmlWriteElement(xmlObj)
                    Next
                    .WriteEndElement()
                End If

                If fa367Doc.Dokumente.anhaenge IsNot Nothing AndAlso
                   fa367Doc.Dokumente.anhaenge.Dateien IsNot Nothing AndAlso
                   fa367Doc.Dokumente.anhaenge.Dateien.Count > 0 Then
                    .WriteStartElement("Anhaenge")
                    For Each anhang As Documents.Attachement In fa367Doc.Dokumente.anhaenge.Dateien
                        anhang.XmlWriteElement(xmlObj)
                    Next
                    .WriteEndElement()
                End If
                .WriteEndElement()
            End If

            If fa367Doc.DocumentLinks IsNot Nothing Then
                fa367Doc.DocumentLinks.XmlWriteElement(xmlObj)
            End If

            .WriteEndElement()
            .Close()
        End With
        ' A copy leaves the document's dirty state and file name as they were.
        If Not saveCopyAs Then
            fa367Doc.ResetDirty()
            fa367Doc.SetFilename(filename)
        End If
    End Sub

    ''' <summary>
    ''' Read from the application settings on each call.
    ''' </summary>
    Private Shared Function SidecarEnabled() As Boolean
        Return My.Settings.SidecarEnabled
    End Function

    ''' <summary>
    ''' Looks for '~' plus the base name with extension .acc367 in the same folder, e.g.
    ''' 'C:\A\akte.367' gives 'C:\A\~akte.acc367', and only logs whether it exists; an empty path is
    ''' ignored.
    ''' </summary>
    Private Shared Sub DetectSidecar(ByVal filePath As String)
        If String.IsNullOrEmpty(filePath) Then
            Return
        End If

        Dim directory As String = System.IO.Path.GetDirectoryName(filePath)
        Dim baseName As String = System.IO.Path.GetFileNameWithoutExtension(filePath)
        Dim sidecarPath As String = System.IO.Path.Combine(directory, "~" & baseName & ".acc367")

        If System.IO.File.Exists(sidecarPath) Then
            reporting.Write("Sidecar erkannt: " & sidecarPath & " (Detection-Mode, kein Laden)")
        Else
            reporting.Write("Sidecar nicht gefunden: " & sidecarPath)
        End If
    End Sub
End Class
End Namespace
