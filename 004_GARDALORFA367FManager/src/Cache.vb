' Keeps one cache record per .367 file of a document folder, mirrors the records into a DataTable
' for display, and persists them as JSON in the user's local application data folder. Create hands
' out one shared instance per folder: it loads the saved JSON and refreshes it, or it builds a new
' list. FillList and RefreshList align the list with the files on disk and start a
' BackgroundWorker; its AddInformation opens changed files in parallel through GetFileData and
' ReadDocumentData and rebuilds the table once the last job ends. PushCacheToDataTable fills a
' fresh table from the list and swaps it in under dtlock, and it saves the cache before the swap.
' Saving and loading run under a named mutex, write through a temporary file and fall back to a
' .bak copy, while single edits reach the current table through the priority queue.
Imports System.Data
Imports System.IO
Imports System.Security.Cryptography
Imports System.Text
Imports System.Threading
Imports Newtonsoft.Json
Imports GARDALOR.FA367
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.Toolbox.LogTools
Imports GARDALOR.FA367.Toolbox.GlobalConfig
Imports GARDALOR.FA367.Toolbox.Messaging

''' <summary>
''' Json.NET honours DataContract as opt-in, so only the members marked DataMember are written and
''' read back: CacheRecordList, Folder, Day and TimeStamp. The simulation date, Toggle and the
''' DataTable are never persisted.
''' </summary>
<Runtime.Serialization.DataContract>
Public Class Cache

    ''' <summary>
    ''' Create replaces this shared instance whenever it is asked for another folder. The folder
    ''' names are compared after Trim and ToLower, so "D:\Akten" and "d:\akten " count as the same
    ''' folder.
    ''' </summary>
    Private Shared _SessionCache As Cache = Nothing ' Die einzige statische Instanz die gespeichert wird!
    ''' <summary>
    ''' In this class only DeleteCacheFile touches the two action queues, and it swaps in empty
    ''' queues when they hold items.
    ''' </summary>
    Private Shared updateQueue As New System.Collections.Concurrent.ConcurrentQueue(Of Action)()
    Private Shared priorityQueue As New System.Collections.Concurrent.ConcurrentQueue(Of Action)()
    ''' <summary>
    ''' AddInformation resets this counter, and each SetDataRow call that gets past its lock raises
    ''' it by one. It is only written into log lines.
    ''' </summary>
    Public Shared SetDataRowCounter As Integer = 0
    Private Shared timerLogOn As Boolean = True
    Private Shared timerLogCounter As Integer = 0
    Private Shared timerLogIntervall As Integer = 5
    ''' <summary>
    ''' completedTasks is raised through Interlocked by UpdateCacheRecord and reset by
    ''' AddInformation. processDataTable divides it by the record count to get a percentage.
    ''' </summary>
    Private Shared totalTasks As Integer = 0
    Private Shared completedTasks As Integer = 0
    ''' <summary>
    ''' Guards the filling of the replacement table and the reference swap in SwitchDataTable.
    ''' SetDataRow locks on the DataTable object itself, which is a different lock.
    ''' </summary>
    Private Shared ReadOnly dtlock As Object = New Object()

    ' Der mit Abstand SCHNELLSTE Leseweg hier: https://stackoverflow.com/questions/65310948/vb-net-how-do-you-synchronize-readers-and-writers-without-a-lock-freeze-ui

    Public Event CalculatingStarted(sender As Object, e As EventArgs)
    Public Event CalculatingEnded(sender As Object, e As EventArgs)
    Public Event Actualized(sender As Object, e As EventArgs)
    Public Event RefreshedList(sender As Object, e As EventArgs)

    ''' <summary>
    ''' The records are the real data; the DataTable is always rebuilt from them. Lookups compare
    ''' Fullpath case-insensitively, and new records store it in lower case.
    ''' </summary>
    Private _CacheRecordsList As List(Of CacheRecord)

    ''' <summary>
    ''' The worker's DoWork only calls AddInformation, which is an Async Sub. DoWork therefore
    ''' returns at the first Await, and IsBusy does not cover the whole run. This is why StartWork
    ''' also checks the countdown.
    ''' </summary>
    Private WithEvents _BW As New System.ComponentModel.BackgroundWorker
    Private progressForm As frmProgress

    Private numberOfFiles As Integer = 0
    Private numberOfFilesToCalculate As Integer = 0

    Private _Folder As String = ""

    ''' <summary>
    ''' _Day holds the date of the last AddInformation pass. Because it is persisted, a cache saved
    ''' on an earlier day makes every file be recalculated on the next run.
    ''' </summary>
    Private _Day As DateTime
    Private _TimeStamp As DateTime
    Private _LastSaved As DateTime
    ''' <summary>
    ''' Nothing means live data. A value makes ReadDocumentData evaluate a copy of each document at
    ''' that date.
    ''' </summary>
    Private _SimulationDate As DateTime?
    Private _LastMaxDirLevels As Integer
    ''' <summary>
    ''' Maps each lower-cased full path to its FileInfo. UpdateCacheWithFileInfos rebuilds it on
    ''' every call and looks it up with CR.Fullpath.Trim.ToLower.
    ''' </summary>
    Private _FileInfos As Dictionary(Of String, FileInfo)

    ''' <summary>
    ''' P/Invoke into kernel32. AddInformation uses the result only in the log text of a worker
    ''' task.
    ''' </summary>
    Public Class NativeMethods
        <System.Runtime.InteropServices.DllImport("kernel32.dll", EntryPoint:="GetCurrentProcessorNumber")>
        Public Shared Function GetCurrentProcessorNumber() As UInteger
        End Function
    End Class

    ''' <summary>
    ''' A smaller set of record fields. GetDateinameFromFileInfoRecord resolves a file path from it.
    ''' </summary>
    Friend Class FileInfoRecord
        Public Property AnzahlBuchungen As Integer
        Public Property FileSize As Long
        Public Property Pfad As String
        Public Property Dateiname As String
        Public Property Fullpath As String
        Public Property FileLastWriteTime As Date
        Public Property Speicherdatum As Date?
    End Class

    Public Class ProgressEventArgs
        Inherits EventArgs

        Public ReadOnly Property ProcessedCount As Integer
        Public ReadOnly Property TotalCount As Integer

        Public Sub New(processedCount As Integer, totalCount As Integer)
            _ProcessedCount = processedCount
            _TotalCount = totalCount
        End Sub
    End Class

    ''' <summary>
    ''' Calculate is reported from the AddInformation jobs. CreateDisplay is reported from
    ''' PushCacheToDataTable, which goes up to 90 while filling rows and then reports 95 and 100
    ''' around the table swap.
    ''' </summary>
    Public Enum ProgressModeEnum As Integer
        None = 0
        Calculate = 1
        CreateDisplay = 2
    End Enum

    ''' <summary>
    ''' Holds records that ProcessPriorityQueue writes straight into the current table, so a single
    ''' edited file shows up without a full rebuild.
    ''' </summary>
    Public priorityCRQueue As New Collections.Concurrent.ConcurrentQueue(Of CacheRecord)

    Private _Toggle As Boolean = False

    Private _completed As Boolean = False

    ''' <summary>
    ''' These counters belong to one AddInformation pass. activeThreadCount and the countdown decide
    ''' which job rebuilds the table; the file and weight counts drive the progress percentage.
    ''' </summary>
    Private activeThreadCount As Integer = 0
    Private countdown As CountdownEvent
    Private totalFiles As Integer = 0
    Private processedFiles As Integer = 0
    Private totalWeight As Long = 0
    Private processedWeight As Long = 0
    ''' <summary>
    ''' While this is False, EnqueueCacheRecordPriority drains the priority queue immediately on the
    ''' calling thread.
    ''' </summary>
    Public isProcessing As Boolean = False
    Private Shared processingTimer As Threading.Timer
    Private Shared outputTimer As Threading.Timer
    ''' <summary>
    ''' Read by processDataTable, which only pushes the table again after a rise of 33 points.
    ''' AddInformation resets it to 0.
    ''' </summary>
    Private lastUpdatePercentage As Integer = 0
    Private isLocked As Boolean = False

    ' Die Eigenschaft Toggle signalisiert, ob nur Dateien ab der DB, die nach _simulationdate oder _filesLastChange liegen, angezeigt oder ob alle gezeigt werden sollen.
    Public Property Toggle As Boolean
        Get
            Return _Toggle
        End Get
        Set(value As Boolean)
            ' Setting the value has no side effect here. Three methods read it: AddInformation
            ' recalculates every file while it is True, ReadDocumentData uses the simulated copy
            ' only if it is True and a date is set, and SaveCache does not save while it is True.
            _Toggle = value
        End Set
    End Property

    Public Function GetSimulationDate() As DateTime?
        Return _SimulationDate
    End Function

    ''' <summary>
    ''' Acts only on a real change. Both setting a new date and clearing it switch Toggle on and
    ''' call RefreshList; FillList then starts the worker, which recalculates every file because
    ''' Toggle is True. Calling it twice with the same date does nothing the second time. Toggle
    ''' stays True after the date is cleared, so SaveCache keeps skipping until something sets
    ''' Toggle back to False.
    ''' </summary>
    Public Sub SetSimulationDate(Datum As DateTime?)
        If Datum.HasValue Then
            If Not _SimulationDate.HasValue OrElse (Datum.Value <> _SimulationDate.Value) Then
                _SimulationDate = Datum
                Toggle = True
                RefreshList(, , True)
            End If
        Else
            If _SimulationDate.HasValue Then
                _SimulationDate = Nothing
                Toggle = True
                RefreshList(, , True)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Does the same as the clearing branch of SetSimulationDate: it clears an existing date,
    ''' switches Toggle on and refreshes.
    ''' </summary>
    Public Sub ResetSimulationDate(maxDirLevels As Integer)
        If _SimulationDate.HasValue Then
            _SimulationDate = Nothing
            Toggle = True
            RefreshList(, , True)
        End If
    End Sub

    ''' <summary>
    ''' Prefers the stored Fullpath when that file exists on disk. Otherwise it rebuilds the name
    ''' from Pfad and Dateiname plus ".367"; for example Pfad "C:\A" with Dateiname "x" gives
    ''' "C:\A\x.367". It returns an empty string when neither is available. Fullpath is stored in
    ''' lower case, which the Windows file system accepts because it ignores case.
    ''' </summary>
    Public Shared Function GetDateinameFromCR(CR As CacheRecord) As String
        If CR.Fullpath IsNot Nothing _
       AndAlso CR.Fullpath.Trim <> "" _
       AndAlso File.Exists(CR.Fullpath) Then
            Return CR.Fullpath
        ElseIf CR.Pfad IsNot Nothing AndAlso CR.Dateiname IsNot Nothing Then
            Return Path.Combine(CR.Pfad, CR.Dateiname & ".367")
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Applies the same rule to a table row. The Fullpath cell must be non-DBNull, non-blank and
    ''' point to an existing file before it is returned.
    ''' </summary>
    Public Shared Function GetDateinameFromDRV(DR As DataRow) As String
        If Not DR("Fullpath") Is Nothing _
       AndAlso Not IsDBNull(DR("Fullpath")) _
       AndAlso CType(DR("Fullpath"), String).Trim <> "" _
       AndAlso File.Exists(CType(DR("Fullpath"), String)) Then
            Return CType(DR("Fullpath"), String)
        ElseIf Not DR("Pfad") Is Nothing AndAlso Not DR("Dateiname") Is Nothing Then
            Return Path.Combine(DR("Pfad"), DR("Dateiname") & ".367")
        Else
            Return ""
        End If
    End Function
    ''' <summary>
    ''' Same rule for a FileInfoRecord. ".367" is appended after Path.Combine, which gives the same
    ''' string as adding it to the file name first.
    ''' </summary>
    Friend Shared Function GetDateinameFromFileInfoRecord(fir As FileInfoRecord) As String
        If fir.Fullpath IsNot Nothing _
       AndAlso fir.Fullpath.Trim <> "" _
       AndAlso File.Exists(fir.Fullpath) Then
            Return fir.Fullpath
        ElseIf fir.Pfad IsNot Nothing AndAlso fir.Dateiname IsNot Nothing Then
            Return Path.Combine(fir.Pfad, fir.Dateiname) & ".367"
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Delegates to the DataRow overload through DRV.Row.
    ''' </summary>
    Public Shared Function GetDateinameFromDRV(DRV As DataRowView) As String
        Return GetDateinameFromDRV(DRV.Row)
    End Function

    ''' <summary>
    ''' JsonConvert.DeserializeObject in LoadCacheFileSafe builds instances through this constructor
    ''' and then fills the DataMember properties. It does not create the DataTable.
    ''' </summary>
    Public Sub New()
        _CacheRecordsList = New List(Of CacheRecord)
    End Sub

    ''' <summary>
    ''' Sets only the folder and the two dates. The DataTable is created later by FillList or
    ''' InitialLoad.
    ''' </summary>
    Public Sub New(Folder As String, Day As DateTime, TimeStamp As DateTime)
        _CacheRecordsList = New List(Of CacheRecord)
        _Folder = Folder
        _Day = Day
        _TimeStamp = TimeStamp
    End Sub

    ''' <summary>
    ''' Inside this function the parameter Path hides System.IO.Path. There are three routes. For a
    ''' new or different folder, it loads the saved cache and refreshes it, or it builds a fresh
    ''' cache when no file loads. For the same folder, it refreshes the existing instance and passes
    ''' ForceLoadFiles on to RefreshList. Whichever route runs, _SessionCache is the result.
    ''' </summary>
    Public Shared Function Create(Path As String, Optional ForceLoadFiles As Boolean = False) As Cache
        If _SessionCache Is Nothing OrElse _SessionCache.Folder.Trim.ToLower <> Path.Trim.ToLower Then
            If LoadIfCacheExists(Path) Then
                ' Jetzt wurde ein Cache geladen, der einen aktuellen Stand hat, allerdings sind die statischen Daten (?) nicht gesetzt!
                _SessionCache.InitialLoad()
                ' Any exception while refreshing a loaded cache counts as an inconsistent cache.
                ' It is thrown away and rebuilt from the folder, just like the no-file route.
                Try
                    ' Update cache infos
                    LogMessage("Cache.Create: II. _SessionCache.RefreshList", , LogLevelEnum.Debug)
                    _SessionCache.RefreshList()
                Catch ex As Exception
                    ' Cache neu erstellen, wenn inkonsistent!
                    LogMessage(String.Format("Cache.Create: III. _SessionCache = New Cache({0}, {1}, {2})", Path, Today, Now), , LogLevelEnum.Debug)
                    _SessionCache = New Cache(Path, Today, Now)
                    ' Load Data, locally
                    LogMessage("Cache.Create: III. _SessionCache.FillList(True)", , LogLevelEnum.Debug)
                    _SessionCache.FillList(True)
                    LogMessage("Cache.Create: III. _SessionCache.FillList done", , LogLevelEnum.Debug)
                End Try
            Else
                LogMessage(String.Format("Cache.Create: IV. _SessionCache = New Cache({0}, {1})", Path, Today), , LogLevelEnum.Debug)
                ' Reached when no cache file exists and also when LoadIfCacheExists fails to read
                ' one. FillList(True) builds the list from disk and starts the worker.
                _SessionCache = New Cache(Path, Today, Now)
                ' Load Data, locally
                LogMessage(String.Format("Cache.Create: IV. _SessionCache.FillList(ForceReloadAll:=True, ForceLoadFiles:={0})", ForceLoadFiles), , LogLevelEnum.Debug)
                _SessionCache.FillList(True)
                LogMessage("Cache.Create: IV. _SessionCache.FillList done", , LogLevelEnum.Debug)
            End If
        Else
            ' Update cache infos
            LogMessage(String.Format("Cache.Create: V. _SessionCache.RefreshList(ForceLoadFiles:={0})", ForceLoadFiles), , LogLevelEnum.Debug)
            ' With ForceLoadFiles True, RefreshList rescans the folder before FillList; otherwise
            ' only the worker pass runs.
            _SessionCache.RefreshList(, ForceLoadFiles)
            LogMessage("Cache.Create: V. _SessionCache.RefreshList done", , LogLevelEnum.Debug)
        End If
        Create = _SessionCache
    End Function

    ''' <summary>
    ''' The row that gets refreshed is the one for the session's active document. filePath is only
    ''' written to the log.
    ''' </summary>
    Public Sub OnFileSaved(filePath As String, Session As DocServer.Session)
        LogMessage(String.Format("OnFileSaved {0}", filePath), , LogLevelEnum.Debug)
        Dim CR As CacheRecord = GetCacheRecordByFullpath(filePath, False)
        UpdateCacheRecordPriority(Session)
    End Sub

    ''' <summary>
    ''' Uses the document that is already open in the session instead of reopening the file. The
    ''' record is added to the list if it is missing, filled by ReadDocumentData and queued for
    ''' ProcessPriorityQueue. Failures are logged and not passed on.
    ''' </summary>
    Public Sub UpdateCacheRecordPriority(Session As DocServer.Session)
        Dim doc As DocServer.Document = Session.ActiveDocument
        If doc IsNot Nothing Then
            Try
                Dim dateiname = doc.Filename
                Dim CR As CacheRecord = GetCacheRecordByFullpath(dateiname, True)
                ReadDocumentData(doc, Session, CR)
                EnqueueCacheRecordPriority(CR)
            Catch ex As Exception
                LogMessage($"UpdateCacheRecordPriority: Fehler bei {doc.Filename}: {ex.Message}", , LogLevelEnum.Errors)
            End Try
        End If
    End Sub


    ''' <summary>
    ''' Nothing is ignored. When isProcessing is False, the queue is drained synchronously on the
    ''' caller's thread, so the table is updated before this returns.
    ''' </summary>
    Public Sub EnqueueCacheRecordPriority(CR As CacheRecord)
        Try
            If CR IsNot Nothing Then
                priorityCRQueue.Enqueue(CR)
            End If
        Catch ex As Exception
        End Try
        If Not isProcessing Then ProcessPriorityQueue()
    End Sub


    ''' <summary>
    ''' The getter returns the live list, not a copy. Assigning a list creates the table if it is
    ''' missing and pushes every record into a freshly built table, and that push also saves the
    ''' cache unless the Debug setting is on.
    ''' </summary>
    <System.Runtime.Serialization.DataMember>
    Public Property CacheRecordList As List(Of CacheRecord)
        Get
            Return _CacheRecordsList
        End Get
        Set(value As List(Of CacheRecord))
            _CacheRecordsList = value
            If dtFiles Is Nothing Then CreateDataTable()
            LogMessage("Public Property CacheRecordList (SET): PushCacheToDataTable()", , LogLevelEnum.Debug)
            PushCacheToDataTable()

        End Set
    End Property

    ''' <summary>
    ''' Only defines the schema; PushCacheToDataTable clones it for each rebuild, so a new column
    ''' must be added here. SetDataRow and ReadCacheRecordsFromDataRow index these columns by name,
    ''' so their spellings must match exactly, including "Gläubiger" and "GlaeubigerEMail". Spot and
    ''' Links hold Image objects.
    ''' </summary>
    Private Sub CreateDataTable()
        LogMessage("CreateDataTable", , LogLevelEnum.Debug)
        LogMessage("_dtFiles = New DataTable", , LogLevelEnum.Debug)
        _dtFiles = New DataTable()

        With dtFiles
            .Columns.Add("Selected", GetType(Boolean))
            .Columns.Add("Spot", GetType(Image))
            .Columns.Add("Links", GetType(Image))
            .Columns.Add("Fullpath", GetType(String))
            .Columns.Add("WVL", GetType(DateTime))
            Try
                .Columns("WVL").AllowDBNull = True
            Catch ex As Exception
            End Try
            .Columns.Add("Aktenzeichen", GetType(String))
            .Columns.Add("Pfad", GetType(String))
            .Columns.Add("Dateiname", GetType(String))
            .Columns.Add("SpeicherDatum", GetType(DateTime))
            .Columns.Add("Gläubiger", GetType(String))
            .Columns.Add("Schuldner", GetType(String))
            .Columns.Add("Restschuld", GetType(Double))
            .Columns.Add("VorliegendeZahlungen", GetType(Double))
            .Columns.Add("VorliegendeForderungen", GetType(Double))
            .Columns.Add("Zahlungen", GetType(Double))
            .Columns.Add("ZahlungenLetzterMonat", GetType(Double))
            .Columns.Add("ZahlungenAktuellerMonat", GetType(Double))
            .Columns.Add("Forderungen", GetType(Double))
            .Columns.Add("Zinsen", GetType(Double))
            .Columns.Add("Kosten", GetType(Double))
            .Columns.Add("ErsteBuchung", GetType(DateTime))
            .Columns.Add("LetzteBuchung", GetType(Date))
            .Columns.Add("LetzteZahlung", GetType(Date))
            .Columns.Add("AnzahlBuchungen", GetType(Integer))
            .Columns.Add("AnzahlZahlungen", GetType(Integer))
            .Columns.Add("AnzahlRBuchungen", GetType(Integer))
            .Columns.Add("GlaeubigerEMail", GetType(String))
            .Columns.Add("SchuldnerEMail", GetType(String))
            .Columns.Add("SpotToolTip", GetType(String))
            .Columns.Add("LinkedDocuments", GetType(Integer))
            .Columns.Add("LinksToolTip", GetType(String))
            .Columns.Add("FileSize", GetType(Long))
            .Columns.Add("FileLastWriteTime", GetType(Date))

            .Columns.Add("SchuldnerKontoinhaber", GetType(String))
            .Columns.Add("SchuldnerIBAN", GetType(String))
            .Columns.Add("SchuldnerVorname", GetType(String))
            .Columns.Add("SchuldnerName", GetType(String))
            .Columns.Add("Vertragsnummer", GetType(String))
            .Columns.Add("InSachen", GetType(String))
            .Columns.Add("Mieternummer", GetType(String))
            .Columns.Add("Debitor", GetType(String))
            .Columns.Add("Objekt", GetType(String))
            .Columns.Add("ObjektSuche", GetType(String))

            .Columns.Add("RestHF", GetType(String))
            .Columns.Add("RestVzKosten", GetType(String))
            .Columns.Add("RestHfZinsen", GetType(String))
            .Columns.Add("RestKostenZinsen", GetType(String))
            .Columns.Add("RestKosten", GetType(String))
            .Columns.Add("ErrorMessage", GetType(String))
            .Columns.Add("Updated", GetType(Date))
        End With

    End Sub

    ''' <summary>
    ''' Runs after Create has loaded a cache from JSON. It makes sure a table exists, asks for
    ''' another folder if the stored one is gone, aligns the records with the disk and fills the
    ''' table. Changing Folder here also changes CacheFileName, because that name is the hash of
    ''' _Folder.
    ''' </summary>
    Public Sub InitialLoad()
        LogMessage("InitialLoad", , LogLevelEnum.Debug)
        If _dtFiles Is Nothing Then
            LogMessage("Filllist: CreateDataTable()", , LogLevelEnum.Debug)
            If _dtFiles Is Nothing Then
                CreateDataTable()
            Else
                LogMessage("FillList _dtFiles.Clear()", , LogLevelEnum.Debug)
                _dtFiles.Clear()
            End If
        End If

        If Not Directory.Exists(Folder) Then
            ShowMsgBox("Das eingestellte Dokumenten-Verzeichnis: " & vbCrLf & Folder & vbCrLf & "existiert nicht! Bitte erstellen Sie das Verzeichnis oder geben Sie im folgenden Dialog ein anderes Verzeichnis an!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Folder = InputBox("Neues Dokumenten-Verzeichnis (temporär)", "Stamm-Dokumentenverzeichnis", Folder)
        End If
        UpdateCacheWithFileInfos() ' Bringt die Cache-Liste zunächst auf den neuesten Stand, wenn das noch nicht geschehen ist.
        PushCacheToDataTable()
    End Sub

    ''' <summary>
    ''' Bringt die Cache-Liste zunächst auf den neuesten Stand.
    ''' </summary>
    Public Sub UpdateCacheWithFileInfos()
        ' Aligns the records with the files on disk in three passes. Records whose path is not a
        ' key of _FileInfos are collected first and removed after the loop, because removing from
        ' a List inside For Each over it throws. Then every file on disk gets a record, which
        ' GetCacheRecordByFullpath adds if needed. Speicherdatum is left alone here.
        LogMessage("UpdateCacheWithFileInfos", , LogLevelEnum.Debug)
        _FileInfos = Nothing
        _FileInfos = New Dictionary(Of String, FileInfo)
        _FileInfos = CacheTools.GetFileInfos(Folder, True)
        Dim deleteList As New List(Of CacheRecord)

        LogMessage($"UpdateCacheWithFileInfos: _CacheRecordsList.Count(): {_CacheRecordsList.Count}", , LogLevelEnum.Debug)
        LogMessage($"UpdateCacheWithFileInfos: _FileInfos.Count(): {_FileInfos.Count}", , LogLevelEnum.Debug)
        For Each CR As CacheRecord In _CacheRecordsList
            If Not _FileInfos.ContainsKey(CR.Fullpath.Trim.ToLower) Then
                LogMessage(String.Format("NICHT gefunden _FileInfos CR.Fullpath = {0}", CR.Fullpath), , LogLevelEnum.Debug)
                Try
                    deleteList.Add(CR)
                    LogMessage($"UpdateCacheWithFileInfos: zur DeleteList hinzugefügt: {CR.Fullpath}", , LogLevelEnum.Debug)
                Catch ex As Exception
                    LogMessage($"UpdateCacheWithFileInfos: Exception beim Hinzufügen oder Loggen: {CR.Fullpath}", , LogLevelEnum.Errors)
                End Try
            Else
                LogMessage(String.Format("gefunden _FileInfos CR.Fullpath = {0}", CR.Fullpath), , LogLevelEnum.Debug)
            End If
        Next

        ' Erst nach der Schleife löschen!
        For Each CR As CacheRecord In deleteList
            Try
                _CacheRecordsList.Remove(CR)
                LogMessage($"UpdateCacheWithFileInfos: Aus CacheRecordList entfernt: {CR.Fullpath}", , LogLevelEnum.Errors)
            Catch ex As Exception
                LogMessage($"UpdateCacheWithFileInfos: Exception beim Löschen oder Loggen: {CR.Fullpath}", , LogLevelEnum.Errors)
            End Try
        Next

        ' Alle vorhandenen Infos in den Cache prügeln.
        For Each filename In _FileInfos.Keys
            Dim CR As CacheRecord = GetCacheRecordByFullpath(filename, True)
            ' A newly added record still has the default Date, so its name, folder, time and size
            ' are always copied. An existing record is only touched when the file on disk is
            ' newer. For example, a record at 10:00 and a file written at 10:05 gets the new size
            ' and time; FileLastWriteTime is then later than Speicherdatum, which AddInformation
            ' reads as "changed".
            If CR.FileLastWriteTime < _FileInfos(filename).LastWriteTime Then
                CR.Dateiname = Path.GetFileNameWithoutExtension(_FileInfos(filename).FullName)
                CR.Pfad = Path.GetDirectoryName(_FileInfos(filename).FullName)
                CR.FileLastWriteTime = _FileInfos(filename).LastWriteTime
                CR.FileSize = _FileInfos(filename).Length
            End If
        Next
    End Sub

    ''' <summary>
    ''' Builds the list and table only when the list is empty. In every case it then raises
    ''' Actualized and asks StartWork to run the worker, with ForceReloadAll passed as the worker
    ''' argument. An existing list is therefore not rescanned here; RefreshList does that when
    ''' ForceLoadFiles is set.
    ''' </summary>
    Public Sub FillList(ForceReloadAll As Boolean)
        LogMessage("FillList", , LogLevelEnum.Debug)
        If Not Directory.Exists(Folder) Then
            ShowMsgBox("Das eingestellte Dokumenten-Verzeichnis: " & vbCrLf & Folder & vbCrLf & "existiert nicht! Bitte erstellen Sie das Verzeichnis oder geben Sie im folgenden Dialog ein anderes Verzeichnis an!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Folder = InputBox("Neues Dokumenten-Verzeichnis (temporär)", "Stamm-Dokumentenverzeichnis", Folder)
        End If
        If _dtFiles Is Nothing OrElse _dtFiles.Columns.Count = 0 Then CreateDataTable()
        If _CacheRecordsList Is Nothing OrElse _CacheRecordsList.Count = 0 Then
            UpdateCacheWithFileInfos() ' Bringt die Cache-Liste zunächst auf den neuesten Stand, wenn das noch nicht geschehen ist. Wird immerhin in 2 Funktionen gebraucht!
            PushCacheToDataTable() ' Als erstes das auffüllen, auf das unten zugegriffen wird!
        End If

        LogMessage("FillList: Vor RaiseEvent", , LogLevelEnum.Debug)
        RaiseEvent Actualized(Me, EventArgs.Empty)
        LogMessage("FillList: Vor StartWork", , LogLevelEnum.Debug)
        StartWork(ForceReloadAll)
        LogMessage("FillList: Ende", , LogLevelEnum.Debug)
    End Sub

    ''' <summary>
    ''' A variant that takes the file list from CacheTools.GetFiles. ForceReloadAll clears the rows
    ''' of an existing table. SkipPushFirst skips the table push, and DoBwWork False stops before
    ''' the worker is started.
    ''' </summary>
    Public Sub FillListOrigin(ForceReloadAll As Boolean, Optional ForceLoadFiles As Boolean = False, Optional DoBwWork As Boolean = True, Optional SkipPushFirst As Boolean = False)
        LogMessage(String.Format("Filllist ForceReloadAll ={0}, ForceLoadFiles={1}", ForceReloadAll, ForceLoadFiles), , LogLevelEnum.Debug)
        If _dtFiles Is Nothing OrElse ForceReloadAll Then
            LogMessage("Filllist: CreateDataTable()", , LogLevelEnum.Debug)
            If _dtFiles Is Nothing Then
                CreateDataTable()
            Else
                LogMessage("FillList _dtFiles.Clear()", , LogLevelEnum.Debug)
                _dtFiles.Clear()
            End If
        End If

        If Not Directory.Exists(Folder) Then
            ShowMsgBox("Das eingestellte Dokumenten-Verzeichnis: " & vbCrLf & Folder & vbCrLf & "existiert nicht! Bitte erstellen Sie das Verzeichnis oder geben Sie im folgenden Dialog ein anderes Verzeichnis an!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Folder = InputBox("Neues Dokumenten-Verzeichnis (temporär)", "Stamm-Dokumentenverzeichnis", Folder)
        End If

        Dim Files2 As List(Of String) = CacheTools.GetFiles(Folder, ForceLoadFiles)
        ' The returned list is copied into a new list before it is handed on.
        Dim Files As New List(Of String)
        Files.AddRange(Files2)
        LogMessage("FillList: PushCacheToDataTable(Files2)", , LogLevelEnum.Debug)
        If Not SkipPushFirst Then PushCacheToDataTable(Files)
        ' Files können versetzt oder gelöscht worden sein, daher sind alle falschen Records dann zu entfernen. Das ist so auch sehr schnell gehend!

        If DoBwWork Then
            LogMessage("FillList: DoBwWork = True", , LogLevelEnum.Debug)
            LogMessage("FillList: Vor RaiseEvent", , LogLevelEnum.Debug)
            RaiseEvent Actualized(Me, EventArgs.Empty)
            LogMessage("FillList: Vor StartWork", , LogLevelEnum.Debug)
            StartWork(ForceReloadAll)
        Else
            LogMessage("FillList: DoBwWork = False", , LogLevelEnum.Debug)
        End If
        LogMessage("FillList: Ende", , LogLevelEnum.Debug)
    End Sub

    ''' <summary>
    ''' _BW is a WithEvents field, so a new BackgroundWorker assigned here gets the Handles
    ''' _BW.DoWork wiring automatically.
    ''' </summary>
    Private Sub StartWork(ForceReloadAll As Boolean)
        If _BW Is Nothing Then
            _BW = New System.ComponentModel.BackgroundWorker
        ElseIf _BW.IsBusy OrElse (countdown IsNot Nothing AndAlso Not countdown.IsSet) Then
            ' Waits once for 500 ms. If the worker is still busy or files are still being
            ' calculated, this request is dropped and not queued.
            Threading.Thread.Sleep(500)
        End If
        ' RunWorkerAsync throws InvalidOperationException on a busy worker. The countdown check
        ' also keeps a new pass from starting while jobs of the previous AddInformation pass are
        ' still running.
        If Not _BW.IsBusy AndAlso (countdown Is Nothing OrElse countdown.IsSet) Then
            _BW.RunWorkerAsync(ForceReloadAll)
        End If
    End Sub

    ''' <summary>
    ''' Reads a table row back into a new CacheRecord; it is the reverse of SetDataRow. All
    ''' assignments share one Try, so the first one that fails ends the copy and returns a partly
    ''' filled record. Date and number cells are copied only when they are non-DBNull and pass
    ''' IsDate or IsNumeric.
    ''' </summary>
    Friend Function ReadCacheRecordsFromDataRow(DR As DataRow) As CacheRecord
        Dim CR As New CacheRecord
        Try
            Dim Record = CR

            ' These three cells are assigned without a DBNull check. A DBNull here fails the cast,
            ' and the caller gets a nearly empty record.
            Record.Pfad = DR("Pfad")
            Record.Dateiname = DR("Dateiname")
            Record.Fullpath = DR("Fullpath")

            If Not IsDBNull(DR("Selected")) Then
                Record.Selected = CType(DR("Selected"), Boolean)
            End If
            If Not IsDBNull(DR("Aktenzeichen")) Then
                Record.Aktenzeichen = CType(DR("Aktenzeichen"), String)
            End If
            If Not IsDBNull(DR("AnzahlBuchungen")) Then
                Record.AnzahlBuchungen = DR("AnzahlBuchungen")
            End If
            If Not IsDBNull(DR("AnzahlZahlungen")) Then
                Record.AnzahlZahlungen = DR("AnzahlZahlungen")
            End If
            If Not IsDBNull(DR("AnzahlRBuchungen")) Then
                Record.AnzahlRBuchungen = DR("AnzahlRBuchungen")
            End If
            If Not IsDBNull(DR("ErsteBuchung")) AndAlso IsDate(DR("ErsteBuchung")) Then
                Record.ErsteBuchung = DR("ErsteBuchung")
            End If
            If Not IsDBNull(DR("LetzteBuchung")) AndAlso IsDate(DR("LetzteBuchung")) Then
                Record.LetzteBuchung = DR("LetzteBuchung")
            End If
            If Not IsDBNull(DR("LetzteZahlung")) AndAlso IsDate(DR("LetzteZahlung")) Then
                Record.LetzteZahlung = DR("LetzteZahlung")
            End If
            If Not IsDBNull(DR("SpeicherDatum")) AndAlso IsDate(DR("SpeicherDatum")) Then
                Record.Speicherdatum = DR("SpeicherDatum")
            End If
            If Not IsDBNull(DR("FileLastWriteTime")) AndAlso IsDate(DR("FileLastWriteTime")) Then
                Record.FileLastWriteTime = DR("FileLastWriteTime")
            End If
            If Not IsDBNull(DR("FileSize")) AndAlso IsNumeric(DR("FileSize")) Then
                Record.FileSize = DR("FileSize")
            End If
            If Not IsDBNull(DR("Gläubiger")) Then
                Record.Gläubiger = DR("Gläubiger")
            End If
            If Not IsDBNull(DR("Schuldner")) Then
                Record.Schuldner = DR("Schuldner")
            End If
            Try
                If Not IsDBNull(DR("GlaeubigerEMail")) Then Record.GläubigerEmail = DR("GlaeubigerEMail")
            Catch ex As Exception
            End Try
            Try
                If Not IsDBNull(DR("SchuldnerEMail")) Then Record.SchuldnerEmail = DR("SchuldnerEMail")
            Catch ex As Exception
            End Try
            If Not IsDBNull(DR("WVL")) Then
                If IsDate(DR("WVL")) Then
                    ' The value goes through CStr and CDate, so it is read back using the current
                    ' culture's date format.
                    Record.WVL = CDate(CStr(DR("WVL")))
                Else
                    Record.WVL = Nothing
                End If
            Else
                Record.WVL = Nothing
            End If

            If Not IsDBNull(DR("Restschuld")) Then
                Record.Restschuld = DR("Restschuld")
            End If

            If Not IsDBNull(DR("VorliegendeForderungen")) Then
                Record.VorliegendeForderungen = DR("VorliegendeForderungen")
            End If
            If Not IsDBNull(DR("VorliegendeZahlungen")) Then
                Record.VorliegendeZahlungen = DR("VorliegendeZahlungen")
            End If

            If Not IsDBNull(DR("Forderungen")) Then
                Record.Forderungen = DR("Forderungen")
            End If
            If Not IsDBNull(DR("Zahlungen")) Then
                Record.Zahlungen = DR("Zahlungen")
            End If
            If Not IsDBNull(DR("ZahlungenAktuellerMonat")) Then
                Record.ZahlungenAktuellerMonat = DR("ZahlungenAktuellerMonat")
            End If
            If Not IsDBNull(DR("ZahlungenLetzterMonat")) Then
                Record.ZahlungenLetzterMonat = DR("ZahlungenLetzterMonat")
            End If
            If Not IsDBNull(DR("Zinsen")) Then
                Record.Zinsen = DR("Zinsen")
            End If
            If Not IsDBNull(DR("Kosten")) Then
                Record.Kosten = DR("Kosten")
            End If
            ' The Spot order follows SetSpot, except that there is no "no bookings" case. For
            ' example, VorliegendeZahlungen 0 with VorliegendeForderungen 120 gives Kreise_Gelb16.
            If Record.VorliegendeZahlungen <> 0 Then ' Zuerst Zahlungen, da die Anzeige von Mieten ungenau berechnet wird und somit auch den Eintrag von aktuellen Zahlungen bekommt.
                Record.Spot = My.Resources.Rot24x24_klein
            ElseIf Record.VorliegendeForderungen <> 0 Then
                Record.Spot = My.Resources.Kreise_Gelb16
            ElseIf Record.Restschuld <= 0 Then
                Record.Spot = My.Resources.accept16
            Else
                Record.Spot = My.Resources.Transparent16x16
            End If
            ' CType on a DBNull cell throws. The outer Catch then ends the copy, so Links and all
            ' later fields stay at their defaults.
            If CType(DR("LinkedDocuments"), Integer) > 0 Then
                Record.LinkedDocuments = CType(DR("LinkedDocuments"), Integer)
                Record.Links = My.Resources.attachment_16x16
            Else
                Record.LinkedDocuments = 0
                Record.Links = My.Resources.Transparent16x16
            End If
            If Not IsDBNull(DR("SchuldnerKontoinhaber")) Then
                Record.SchuldnerKontoinhaber = DR("SchuldnerKontoinhaber")
            End If
            If Not IsDBNull(DR("SchuldnerIBAN")) Then
                Record.SchuldnerIBAN = DR("SchuldnerIBAN")
            End If
            If Not IsDBNull(DR("SchuldnerVorname")) Then
                Record.SchuldnerVorname = DR("SchuldnerVorname")
            End If
            If Not IsDBNull(DR("SchuldnerName")) Then
                Record.SchuldnerName = DR("SchuldnerName")
            End If
            If Not IsDBNull(DR("Vertragsnummer")) Then
                Record.Vertragsnummer = DR("Vertragsnummer")
            End If
            If Not IsDBNull(DR("InSachen")) Then
                Record.InSachen = DR("InSachen")
            End If
            If Not IsDBNull(DR("Mieternummer")) Then
                Record.Mieternummer = DR("Mieternummer")
            End If
            If Not IsDBNull(DR("Debitor")) Then
                Record.Debitor = DR("Debitor")
            End If
            If Not IsDBNull(DR("Objekt")) Then
                Record.Objekt = DR("Objekt")
            End If
            If Not IsDBNull(DR("ObjektSuche")) Then
                Record.ObjektSuche = DR("ObjektSuche")
            End If
            If Not IsDBNull(DR("RestHF")) Then
                Record.RestHF = DR("RestHF")
            End If
            If Not IsDBNull(DR("RestVzKosten")) Then
                Record.RestVzKosten = DR("RestVzKosten")
            End If
            If Not IsDBNull(DR("RestKosten")) Then
                Record.RestKosten = DR("RestKosten")
            End If
            If Not IsDBNull(DR("RestHfZinsen")) Then
                Record.RestHfZinsen = DR("RestHfZinsen")
            End If
            If Not IsDBNull(DR("RestKostenZinsen")) Then
                Record.RestKostenZinsen = DR("RestKostenZinsen")
            End If
            If Not IsDBNull(DR("ErrorMessage")) Then
                Record.ErrorMessage = DR("ErrorMessage")
            End If
            ' The row's Updated value is only taken when its day is later than the day already
            ' held by the record.
            If Not IsDBNull(DR("Updated")) AndAlso IsDate(DR("Updated")) AndAlso (IsDBNull(Record.Updated) Or Not IsDate(Record.Updated) Or CType(DR("Updated"), DateTime).Date > Record.Updated.Date) Then
                Record.Updated = CType(DR("Updated"), Date)
            End If
        Catch ex As Exception ' Assign Failed
        End Try
        ReadCacheRecordsFromDataRow = CR
    End Function

    ''' <summary>
    ''' Copies the grid's checkbox state from the current table into the records, so that SaveCache
    ''' writes what the user has marked. The lookup does not add records, so a row with no matching
    ''' record changes a temporary object only.
    ''' </summary>
    Public Sub PullSelectionFromDataTable()
        If dtFiles IsNot Nothing AndAlso dtFiles.Rows IsNot Nothing Then
            For Each DR As DataRow In dtFiles.Rows
                Try
                    Dim CR As CacheRecord = ReadCacheRecordsFromDataRow(DR) ' Lesen aus vorhandener Tabelle (um auch keine Daten zu vergessen!)
                    Dim UpdateCR As CacheRecord = GetCacheRecordByFullpath(CR.Fullpath) ' Damit hier nur mögliche Veränderungen angehangen werden.
                    UpdateCR.Selected = CR.Selected
                Catch ex As Exception ' AssignCR failed
                End Try
            Next
        End If
    End Sub

    ''' <summary>
    ''' Returns whatever table is current. SwitchDataTable replaces the reference, so a caller that
    ''' keeps an old reference keeps reading the old table.
    ''' </summary>
    Public ReadOnly Property dtFiles As DataTable
        Get
            dtFiles = _dtFiles
        End Get
    End Property

    ''' <summary>
    ''' Persisted. Setting it only stores the string, and CacheFileName follows the new value.
    ''' </summary>
    <System.Runtime.Serialization.DataMember>
    Public Property Folder As String
        Get
            Folder = _Folder
        End Get
        Set(value As String)
            _Folder = value
        End Set
    End Property
    Public Property completed As Boolean
        Get
            completed = _completed
        End Get
        Set(value As Boolean)
            _completed = value
        End Set
    End Property

    ''' <summary>
    ''' Persisted. AddInformation recalculates all files while this is earlier than Today.
    ''' </summary>
    <System.Runtime.Serialization.DataMember>
    Public Property Day As Date
        Get
            Day = _Day
        End Get
        Set(value As Date)
            _Day = value
        End Set
    End Property

    <System.Runtime.Serialization.DataMember>
    Public Property TimeStamp As Date
        Get
            TimeStamp = _TimeStamp
        End Get
        Set(value As Date)
            _TimeStamp = value
        End Set
    End Property

    ''' <summary>
    ''' ForceLoadFiles rescans the folder first. FillList then rebuilds the list only if it is empty
    ''' and always tries to start the worker with ForceReload.
    ''' </summary>
    Public Sub RefreshList(Optional ByVal ForceReload As Boolean = False, Optional ByVal ForceLoadFiles As Boolean = False, Optional SkipPushFirst As Boolean = False)
        LogMessage($"RefreshList(ForceReload={ForceReload}, ForceLoadFiles={ForceLoadFiles})", , LogLevelEnum.Errors)
        If ForceLoadFiles Then
            UpdateCacheWithFileInfos()
        End If
        FillList(ForceReload)

    End Sub

    ' In diesem Thread wird die Cache-Aktuailisierung angestoßen:
    Private Sub _BW_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles _BW.DoWork
        ' DoWork runs only until the first Await inside AddInformation, because an Async Sub
        ' cannot be awaited. The rest of the pass continues on thread-pool threads after DoWork
        ' has finished.
        LogMessage("Sub _BW_DoWork", , LogLevelEnum.Debug)
        'Backgroundworker ist Hintergrundworker, kann kein Invoke! Er kann aber auch keine UI...
        ' Dieser Thread ist (soll sein) absolut nur für die Berechnungen zuständig.

        Dim ForceReloadAll As Boolean = True

        ' StartWork always passes a Boolean, so the cast falls back to the default True only if
        ' the argument is not a Boolean.
        Try
            ForceReloadAll = CType(e.Argument, Boolean)
        Catch ex As Exception
        End Try

        AddInformation(ForceReloadAll)

    End Sub

    ''' <summary>
    ''' Recalculates changed files in parallel. Records are sorted with zero-booking files first and
    ''' then by descending size, one countdown slot is made per record, and a SemaphoreSlim limits
    ''' how many jobs run at once. Skipped files signal the countdown at once. Whichever path ends
    ''' with the countdown at zero and no active job rebuilds the table. The FirstTime parameter is
    ''' not read.
    ''' </summary>
    Private Async Sub AddInformation(FirstTime As Boolean)
        LogMessage("---------------------------------------------------------------------------------------------------------------", , LogLevelEnum.Info)
        LogMessage("Starte AddInformation...", , LogLevelEnum.Info)
        SetDataRowCounter = 0
        Interlocked.Exchange(completedTasks, 0)
        lastUpdatePercentage = 0
        Dim fileCounter As Integer = 0
        ' At least 2. With 8 logical processors this gives 4, and with 4 or fewer it gives 2.
        Dim maxThreads As Integer = Math.Max(Environment.ProcessorCount - 4, 2)
        Dim minWorkerThreads As Integer
        Dim minIOThreads As Integer
        ThreadPool.GetMinThreads(minWorkerThreads, minIOThreads)
        ' These calls change the limits of the whole process's thread pool. If either returns
        ' False, the defaults stay and a console line is written; the semaphore below still limits
        ' the jobs.
        Dim maxThreadsSet As Boolean = ThreadPool.SetMaxThreads(maxThreads, maxThreads)
        If Not ThreadPool.SetMinThreads(2, 2) Or Not maxThreadsSet Then
            Console.WriteLine("SetMinThreads oder SetMaxThreads fehlgeschlagen. Standardwerte werden verwendet.")
        End If
        ' One slot per running job. The loop waits for a free slot before it starts the next job,
        ' and each job frees its slot in Finally.
        Dim semaphore As New SemaphoreSlim(maxThreads)
        Dim ListWasRefreshed As Boolean = False

        ' Example: A (0 bookings, 5 KB), B (10 bookings, 2 MB) and C (3 bookings, 50 KB) are
        ' processed in the order A, B, C.
        Dim sortedList As List(Of CacheRecord) = _CacheRecordsList.OrderBy(Function(f) If(f.AnzahlBuchungen = 0, 0, 1)).ThenByDescending(Function(f) f.FileSize).ToList()
        numberOfFiles = sortedList.Count
        numberOfFilesToCalculate = numberOfFiles
        ' Every file weighs its byte size, and empty or unknown sizes count as 1. For example,
        ' sizes 2000, 0 and 500 give a total weight of 2501.
        totalWeight = sortedList.Sum(Function(f) If(f.FileSize > 0, f.FileSize, 1L))
        totalFiles = sortedList.Count
        processedWeight = 0
        processedFiles = 0
        ' Starts at the number of records and is signalled once for each record, whether skipped
        ' or calculated. StartWork will not start another pass until it is set.
        countdown = New CountdownEvent(numberOfFilesToCalculate)
        Dim lastReportedPercentage As Integer = 0
        LogMessage($"AddInformation: Anzahl Elemente in sortedList: {sortedList.Count}", , LogLevelEnum.Debug)

        For Each CR As CacheRecord In sortedList
            Try
                Dim dateiname As String = GetDateinameFromCR(CR)
                Dim displayName As String = CR.Dateiname
                LogMessage($"Starte Verarbeitung für Datei: {displayName}", , LogLevelEnum.Debug)
                ' A file without a size is never opened. It only uses up its countdown slot.
                If CR.FileSize <= 0 Then
                    countdown.Signal()
                    LogMessage($"Keine Datei-Infos für: {displayName}", , LogLevelEnum.Debug)
                ElseIf (Toggle Or _SimulationDate.HasValue Or _Day < Today) OrElse CR.FileLastWriteTime > CR.Speicherdatum Then
                    ListWasRefreshed = True
                    LogMessage($"Datei wird neu berechnet - VOR Await semphore.WaitAsync ({displayName})", , LogLevelEnum.Debug)
                    ' The BackgroundWorker thread has no SynchronizationContext. After the first
                    ' wait, the loop continues on a thread-pool thread.
                    Await semaphore.WaitAsync()
                    LogMessage($"NACH Await semphore.WaitAsync ({displayName})", , LogLevelEnum.Debug)
                    ' The task is not awaited. Its completion is only observed through
                    ' activeThreadCount and the countdown, which the Finally block updates.
                    Task.Run(Sub()
                                 Try
                                     Dim activeThreads As Integer = Interlocked.Increment(activeThreadCount)
                                     Dim processorNumber As UInteger = 0
                                     ' kernel32 exists on Windows only; elsewhere the log line goes without the processor.
                                     Try : processorNumber = NativeMethods.GetCurrentProcessorNumber() : Catch : End Try
                                     LogMessage($"--> Thread gestartet (aktive Threads: {activeThreads}) auf Prozessor {processorNumber} für {displayName}.", , LogLevelEnum.Debug)
                                     UpdateCacheRecord(dateiname)
                                 Catch ex As Exception
                                     LogMessage($"Fehler bei der Verarbeitung von Datei {displayName}: {ex.Message}", , LogLevelEnum.Errors)
                                 Finally
                                     Dim weight As Long = If(CR.FileSize > 0, CR.FileSize, 1L)
                                     Interlocked.Increment(processedFiles)
                                     Interlocked.Add(processedWeight, weight)
                                     Dim filePercentage As Double = processedFiles / totalFiles * 100
                                     Dim weightPercentage As Double = processedWeight / totalWeight * 100
                                     Dim combinedPercentage As Integer = CInt((filePercentage * 2 + weightPercentage) / 3)
                                     If combinedPercentage > lastReportedPercentage Then
                                         lastReportedPercentage = combinedPercentage
                                         RaiseEvent ProgressUpdated(ProgressModeEnum.Calculate, combinedPercentage)
                                     End If
                                     Dim remainingThreads As Integer = Interlocked.Decrement(activeThreadCount)
                                     LogMessage($"<--- Thread beendet (aktive Threads: {remainingThreads}) für {displayName}.", , LogLevelEnum.Debug)
                                     LogMessage($"<--- countdown.CurrentCount = {countdown.CurrentCount}", , LogLevelEnum.Debug)
                                     ' The slot is freed before the countdown is signalled, so the
                                     ' next waiting file can start at once.
                                     semaphore.Release()
                                     ' CountdownEvent.Signal throws when the count is already
                                     ' zero, which is why the count is checked first.
                                     If countdown.CurrentCount > 0 Then
                                         countdown.Signal()
                                     End If
                                     ' Only the job that leaves both the countdown and the active
                                     ' count at zero rebuilds the table. Any other job sleeps for
                                     ' 20 ms.
                                     If countdown.CurrentCount = 0 AndAlso activeThreadCount = 0 Then
                                         LogMessage("Alle Threads beendet => FillList wird aufgerufen!", , LogLevelEnum.Debug)
                                         PushCacheToDataTable()
                                     Else
                                         Thread.Sleep(20)
                                     End If
                                 End Try
                             End Sub)
                Else
                    countdown.Signal()
                    LogMessage($"Datei-Cache ist aktuell oder Toggle ist false oder kein _SimulationDate für: {displayName}", , LogLevelEnum.Debug)
                    ' The same check runs on the skip path. A pass whose last records are all up
                    ' to date, or one where no file needs work, still rebuilds the table.
                    If countdown.CurrentCount = 0 AndAlso activeThreadCount = 0 Then
                        LogMessage("Alle Threads beendet (zuletzt kein Task) => FillList wird aufgerufen!", , LogLevelEnum.Debug)
                        PushCacheToDataTable()
                    End If
                End If
            Catch ex As Exception
                LogMessage($"AddInformation Loop II: Exception {ex.Message}", , LogLevelEnum.Errors)
            End Try
            fileCounter += 1
        Next

        ' These are set when the loop has started its last job, not when all jobs have finished.
        _Day = Today
        _TimeStamp = Now
        If ListWasRefreshed Then
            LogMessage("VOR RaiseEvent RefreshedList", , LogLevelEnum.Debug)
            ' Raised on a thread-pool thread. Handlers that touch UI controls must marshal to the
            ' UI thread themselves.
            Task.Run(Sub() RaiseEvent RefreshedList(Me, EventArgs.Empty))
        Else
            LogMessage($"ListWasRefreshed = {ListWasRefreshed}", , LogLevelEnum.Debug)
        End If
    End Sub

    ''' <summary>
    ''' Sets the row's status icon by priority: pending payments, then pending claims, then no
    ''' bookings, then a paid-off balance (Restschuld ≤ 0), else a transparent icon. For example,
    ''' VorliegendeZahlungen 50 with VorliegendeForderungen 300 still gives Rot24x24_klein. The link
    ''' tooltip uses the singular text for exactly 1 linked document and the count otherwise.
    ''' </summary>
    Private Sub SetSpot(DR As DataRow, CR As CacheRecord)
        With CR
            If .VorliegendeZahlungen <> 0 Then
                DR("Spot") = My.Resources.Rot24x24_klein
                DR("SpotToolTip") = "Es liegen unverbuchte Zahlungen vor (Raten sind überfällig)!"
            ElseIf .VorliegendeForderungen <> 0 Then
                DR("Spot") = My.Resources.Kreise_Gelb16
                DR("SpotToolTip") = "Es liegen unverbuchte Forderungen vor (Mieten o.Ä. sind fällig)!"
            ElseIf .AnzahlBuchungen = 0 Then
                DR("Spot") = My.Resources.alert16
                DR("SpotToolTip") = "Es wurden noch keine Buchungen erfasst!"
            ElseIf .Restschuld <= 0 Then
                DR("Spot") = My.Resources.accept16
                DR("SpotToolTip") = "Die Forderung wurde getilgt!"
            Else
                DR("Spot") = My.Resources.Transparent16x16
                DR("SpotToolTip") = ""
            End If
            If .LinkedDocuments > 0 Then
                DR("Links") = My.Resources.attachment_16x16
                If .LinkedDocuments = 1 Then
                    DR("LinksToolTip") = "Es wurde ein Dokument verlinkt."
                Else
                    DR("LinksToolTip") = "Es wurden " & .LinkedDocuments & " Dokumente verlinkt."
                End If
            Else
                DR("Links") = My.Resources.Transparent16x16
                DR("LinksToolTip") = ""
            End If
        End With
    End Sub

    Public Event ProgressUpdated(ByVal progMode As ProgressModeEnum, ByVal percentage As Integer)

    ' Aktualisiert nur einen CacheRecord
    Private Function UpdateCacheRecord(dateiname As String) As Boolean
        ' The record is taken from the list, or added to it, and GetFileData fills that same
        ' object in place. GetCacheRecordByFullpath never returns Nothing, so every call raises
        ' completedTasks and returns True.
        Dim CR As CacheRecord = GetCacheRecordByFullpath(dateiname, True)
        GetFileData(dateiname, CR)
        If CR IsNot Nothing Then
            Interlocked.Increment(completedTasks)
            UpdateCacheRecord = True
        Else
            UpdateCacheRecord = False
        End If
    End Function

    ''' <summary>
    ''' Filters the current table on Fullpath. Single quotes are doubled so that a path containing
    ''' an apostrophe stays one literal. The first match is returned; no match or a failed filter
    ''' returns Nothing.
    ''' </summary>
    Public Function GetDataRow(dateiname As String) As DataRow
        Dim Fullpath As String = dateiname.Trim.ToLower
        Try
            Dim drFound() As DataRow
            drFound = dtFiles.Select("Fullpath='" & Fullpath.Replace("'", "''") & "'")
            If drFound.Count >= 1 Then
                Return drFound(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception ' Filter failed
        End Try
        GetDataRow = Nothing
    End Function

    ''' <summary>
    ''' Same lookup against a table the caller supplies. SetDataRow uses it to find the row for a
    ''' record.
    ''' </summary>
    Public Shared Function GetDataRow(dateiname As String, dtFiles As DataTable) As DataRow
        Dim Fullpath As String = dateiname.Trim.ToLower
        Try
            Dim drFound() As DataRow
            drFound = dtFiles.Select("Fullpath='" & Fullpath.Replace("'", "''") & "'")
            If drFound.Count >= 1 Then
                Return drFound(0)
            Else
                Return Nothing
            End If
        Catch ex As Exception ' Filter failed
        End Try
        GetDataRow = Nothing
    End Function

    ''' <summary>
    ''' The timer fires at once and then every 5 seconds on a thread-pool thread, calling
    ''' processDataTable each time.
    ''' </summary>
    Public Sub StartMonitorUpdate()
        LogMessage("StartMonitorUpdate: Timer wird erstellt", , LogLevelEnum.Errors)
        Try
            outputTimer = New Threading.Timer(Sub(state As Object)
                                                  processDataTable()
                                              End Sub, Nothing, 0, 5000)
            LogMessage("Timer erstellen OK.", , LogLevelEnum.Errors)
        Catch ex As Exception ' Fehler
            LogMessage("Fehler beim Erstellen des Timers zur Aktualisierung der Ansicht", , LogLevelEnum.Errors)
        End Try
    End Sub

    ''' <summary>
    ''' Progress is completedTasks divided by the record count, rounded when it is stored in the
    ''' Integer. For example, 50 of 150 gives 33, which reaches the threshold 0 + 33 and pushes. The
    ''' second check pushes again on every tick while progress is between 2 and 99, so one tick can
    ''' rebuild the table twice.
    ''' </summary>
    Public Sub processDataTable()
        LogMessage($"processDataTable", , LogLevelEnum.Errors)
        ' Berechnung des Fortschritts in Prozent
        totalTasks = CacheRecordList.Count
        Dim percentage As Integer = 100
        If totalTasks > 0 Then
            percentage = completedTasks / totalTasks * 100
            LogMessage($"totalTasks = {totalTasks}, percentage = {percentage}", , LogLevelEnum.Errors)
        Else
            LogMessage($"totalTasks = 0", , LogLevelEnum.Errors)
        End If

        ' Hier wird die Anzeige aktualisiert, wenn sich der Fortschritt geändert hat
        ' PushCacheToDataTable wird überhaupt nur gestartet, wenn seit dem letzten Aufruf mindestens 33% mehr sind.
        If percentage >= lastUpdatePercentage + 33 Then
            lastUpdatePercentage = percentage ' damit nur wieder gestartet wird, wenn sich etwas geändert hat.
            LogMessage("processDataTable: PushCacheToDataTable() (I)", , LogLevelEnum.Debug)
            PushCacheToDataTable()
        End If

        If percentage > 1 AndAlso percentage < 100 Then
            LogMessage("processDataTable: PushCacheToDataTable() (II)", , LogLevelEnum.Debug)
            PushCacheToDataTable()
        End If


    End Sub

    ''' <summary>
    ''' Copies one record into one row. With LockNeeded it waits up to half a second for the table's
    ''' monitor and gives up with a log line if it cannot get it. PushCacheToDataTable passes False
    ''' because it writes to its own private table. When DR is Nothing the row is looked up by path;
    ''' an empty table gets a new row, which is filled but not added to the table here.
    ''' </summary>
    Private Sub SetDataRow(DR As DataRow, FileData As CacheRecord, Optional IsUpdate As Boolean = False, Optional LockNeeded As Boolean = True)
        Dim lockTaken As Boolean = False
        Dim lockedTable As DataTable = _dtFiles
        Try
            If LockNeeded Then lockTaken = Monitor.TryEnter(lockedTable, TimeSpan.FromSeconds(0.5))
            If Not LockNeeded OrElse lockTaken Then
                SetDataRowCounter += 1

                Dim currentFileSize As Long = 0
                If DR Is Nothing Then
                    If Not _dtFiles Is Nothing Then
                        If _dtFiles.Rows.Count > 0 Then
                            DR = GetDataRow(FileData.Fullpath.Trim.ToLower, _dtFiles)
                            If DR Is Nothing Then
                                LogMessage($"SetDataRow: DataRow gesucht, aber keine gefunden zu dateiname={FileData.Dateiname.Trim.ToLower}", , LogLevelEnum.Debug)
                                Exit Sub
                            End If
                        Else
                            LogMessage("SetDataRow: _dtFiles ist leer => neue DataRow angelegt.", , LogLevelEnum.Debug)
                            DR = _dtFiles.NewRow
                        End If
                    Else
                        LogMessage("SetDataRow: _dtFiles ist Nothing", , LogLevelEnum.Debug)
                        Exit Sub
                    End If

                End If
                Try
                    If Not IsDBNull(DR("FileSize")) Then
                        currentFileSize = DR("FileSize")
                    End If
                Catch ex As Exception
                End Try

                ' The two branches differ only in the log text.
                If LockNeeded Then
                    LogMessage($"SetDataRow, Synclock OK: Counter = {SetDataRowCounter}, Filesize = {currentFileSize}, filename={FileData.Fullpath}", , LogLevelEnum.Debug)
                Else
                    LogMessage($"SetDataRow, No Synclock needed: Counter = {SetDataRowCounter}, Filesize = {currentFileSize}, filename={FileData.Fullpath}", , LogLevelEnum.Debug)
                End If

                With FileData
                    Try
                        ' Path and name cells are written only while the row has no Fullpath yet,
                        ' so an existing row keeps its identity.
                        If IsDBNull(DR("Fullpath")) Then
                            DR("Fullpath") = .Fullpath
                            DR("Dateiname") = .Dateiname
                            DR("Pfad") = .Pfad
                        End If
                        DR("FileSize") = .FileSize
                        DR("FileLastWriteTime") = .FileLastWriteTime
                        DR("Speicherdatum") = .Speicherdatum

                        DR("Aktenzeichen") = .Aktenzeichen
                        Try
                            DR("Gläubiger") = .Gläubiger
                        Catch ex As Exception
                            DR("Gläubiger") = ""
                        End Try
                        Try
                            DR("Schuldner") = .Schuldner
                        Catch ex As Exception
                            DR("Schuldner") = ""
                        End Try
                        Try
                            DR("GlaeubigerEMail") = .GläubigerEmail
                        Catch ex As Exception
                            DR("GlaeubigerEMail") = ""
                        End Try
                        Try
                            DR("SchuldnerEMail") = .SchuldnerEmail
                        Catch ex As Exception
                            DR("SchuldnerEMail") = ""
                        End Try

                        Try
                            DR("Restschuld") = .Restschuld
                        Catch ex As Exception
                        End Try
                        Try
                            DR("VorliegendeZahlungen") = .VorliegendeZahlungen
                            DR("VorliegendeForderungen") = .VorliegendeForderungen
                        Catch ex As Exception
                        End Try
                        Try
                            If .ErsteBuchung Is Nothing Then
                                DR("ErsteBuchung") = DBNull.Value
                            Else
                                DR("ErsteBuchung") = .ErsteBuchung
                            End If
                        Catch ex As Exception
                        End Try
                        Try
                            If .LetzteBuchung Is Nothing Then
                                DR("LetzteBuchung") = DBNull.Value
                            Else
                                DR("LetzteBuchung") = .LetzteBuchung
                            End If
                        Catch ex As Exception
                        End Try
                        If .LetzteZahlung Is Nothing Then
                            DR("LetzteZahlung") = DBNull.Value
                        Else
                            DR("LetzteZahlung") = .LetzteZahlung
                        End If
                        Try
                            DR("AnzahlBuchungen") = .AnzahlBuchungen
                            DR("AnzahlZahlungen") = .AnzahlZahlungen
                            DR("AnzahlRBuchungen") = .AnzahlRBuchungen
                        Catch ex As Exception
                        End Try


                        Try
                            DR("Kosten") = .Kosten
                            DR("Forderungen") = .Forderungen
                            DR("Zahlungen") = .Zahlungen
                            DR("ZahlungenAktuellerMonat") = .ZahlungenAktuellerMonat
                            DR("ZahlungenLetzterMonat") = .ZahlungenLetzterMonat
                            DR("Zinsen") = .Zinsen
                        Catch ex As Exception
                        End Try
                        DR("LinkedDocuments") = .LinkedDocuments
                        ' A record without a WVL date gets DBNull, so the nullable WVL column
                        ' shows empty.
                        If .WVL.HasValue Then
                            If .WVL.HasValue Then
                                DR("WVL") = .WVL.Value
                            End If
                        Else
                            DR("WVL") = DBNull.Value
                        End If
                        Try
                            SetSpot(DR, FileData)
                        Catch ex As Exception
                        End Try
                        Try
                            Try
                                DR("SchuldnerKontoinhaber") = .SchuldnerKontoinhaber
                                DR("SchuldnerIBAN") = .SchuldnerIBAN
                                DR("SchuldnerVorname") = .SchuldnerVorname
                                DR("SchuldnerName") = .SchuldnerName
                                DR("Vertragsnummer") = .Vertragsnummer
                                DR("InSachen") = .InSachen
                                DR("Mieternummer") = .Mieternummer
                                DR("Debitor") = .Debitor
                                DR("Objekt") = .Objekt
                                DR("ObjektSuche") = .ObjektSuche
                                DR("RestHF") = .RestHF
                                DR("RestVzKosten") = .RestVzKosten
                                DR("RestKosten") = .RestKosten
                                DR("RestKostenZinsen") = .RestKostenZinsen
                                DR("RestHfZinsen") = .RestHfZinsen
                                DR("ErrorMessage") = ""
                                DR("Selected") = .Selected
                                If .FileSize > 0 Then DR("FileSize") = .FileSize
                                Try
                                    ' CDate parses the literal with the current culture. File
                                    ' times on or before that cutoff are stored as DBNull.
                                    If .FileLastWriteTime > CDate("01.01.1980") Then
                                        DR("FileLastWriteTime") = .FileLastWriteTime
                                    Else
                                        DR("FileLastWriteTime") = DBNull.Value
                                    End If
                                Catch ex As Exception
                                End Try

                            Catch ex As Exception
                                LogMessage($"Fehler beimSetzen der DataRow (letzter Abschnitt) in SetDataRow! {ex.Message}{vbCrLf}{ex.StackTrace}", , LogLevelEnum.Errors)
                                DR("ErrorMessage") = ex.Message
                            End Try
                        Finally
                            ' Finally writes Updated even when the inner block failed.
                            ' PushCacheToDataTable passes IsUpdate True, so each rebuild stamps
                            ' every row with Now; ProcessPriorityQueue keeps the record's own
                            ' value.
                            If IsUpdate Then
                                DR("Updated") = Date.Now
                            Else
                                DR("Updated") = .Updated
                            End If
                        End Try
                    Catch ex As Exception
                        LogMessage($"Fehler beimSetzen der DataRow in SetDataRow! {ex.Message}{vbCrLf}{ex.StackTrace}", , LogLevelEnum.Errors)
                    End Try
                End With
            Else
                LogMessage($"SetDataRow, Prozess hat keinen Synclock erhalten, Aktualisierung abgebrochen", , LogLevelEnum.Debug)
            End If
        Finally
            If lockTaken Then
                Monitor.Exit(lockedTable)
            End If
        End Try
    End Sub


    ''' <summary>
    ''' Writes queued records into the current table without a rebuild. An existing row keeps the
    ''' grid's Selected mark and gets fresh file data. Speicherdatum is set to the file time, so
    ''' AddInformation will not treat the file as changed. A path without a row gets a new row that
    ''' is filled and then added. AcceptChanges at the end marks every row unchanged.
    ''' </summary>
    Public Sub ProcessPriorityQueue()
        Dim itm As CacheRecord = Nothing
        While priorityCRQueue.TryDequeue(itm)
            Dim dr = GetDataRow(itm.Fullpath)

            If dr IsNot Nothing Then
                With itm
                    ' The row keeps the mark set in the grid, which the record does not hold yet.
                    If Not IsDBNull(dr("Selected")) Then .Selected = CBool(dr("Selected"))
                    ' FileInfo.Length throws FileNotFoundException for a file that is gone. That
                    ' leaves this loop and reaches the caller, and any records still queued stay
                    ' in the queue.
                    Dim FI As New FileInfo(GetDateinameFromCR(itm))
                    .FileLastWriteTime = FI.LastWriteTime
                    .FileSize = FI.Length
                    Try
                        .Speicherdatum = FI.LastWriteTime
                    Catch ex As Exception
                    End Try
                End With
                SetDataRow(dr, itm, False, True)
            Else
                Dim DR1 As DataRow = dtFiles.NewRow
                With itm
                    Dim FI As New FileInfo(GetDateinameFromCR(itm))
                    .FileLastWriteTime = FI.LastWriteTime
                    .FileSize = FI.Length
                    .Speicherdatum = FI.LastWriteTime
                    DR1("Pfad") = .Pfad
                    DR1("Dateiname") = .Dateiname
                    DR1("Fullpath") = .Fullpath.Trim.ToLower

                    DR1("FileSize") = FI.Length
                    DR1("FileLastWriteTime") = FI.LastWriteTime
                    DR1("SpeicherDatum") = .Speicherdatum
                    SetDataRow(DR1, itm, False, True)
                End With
                dtFiles.Rows.Add(DR1)
            End If
        End While

        dtFiles.AcceptChanges()
    End Sub

    Public Event BeforeUpdatingDataTable()
    Public Event DataTableUpdated()

    ''' <summary>
    ''' The event before the swap lets a view detach from the old table, and DataTableUpdated lets
    ''' it bind to the new one. Only the reference assignment is under dtlock.
    ''' </summary>
    Private Sub SwitchDataTable(newTable As DataTable)
        RaiseEvent BeforeUpdatingDataTable()

        SyncLock dtlock
            _dtFiles = newTable
        End SyncLock

        RaiseEvent DataTableUpdated()
    End Sub

    ' PushCacheToDataTable ist bei 1.500 Dateien im FA-Verzeichnis (1500) in 30 Sekunden erledigt
    Private Sub PushCacheToDataTable(Optional compareList As List(Of String) = Nothing)
        ' Rebuilds the whole table from the records instead of editing it. Clone copies the schema
        ' and no rows, each record is written through SetDataRow without the row lock, and the
        ' table is swapped in after filling. _dtFiles must already exist, or Clone throws.
        LogMessage("PushCacheToDataTable: VOR SyncLock", , LogLevelEnum.Debug)

        Dim tempTable As DataTable = _dtFiles.Clone()

        SyncLock dtlock

            With tempTable
                Dim progress As Integer = 0
                ' With no records the loop does not run, so the progress division never sees a
                ' zero total.
                Dim total As Integer = _CacheRecordsList.Count
                Dim Percentage As Integer = 0
                Dim percentageLast As Integer = -1
                For Each CR As CacheRecord In _CacheRecordsList
                    ' Daten füllen in eine Temp-Tabelle
                    Dim DR As DataRow = tempTable.NewRow

                    SetDataRow(DR, CR, True, False)
                    progress += 1

                    ' Fortschrittsberechnung
                    Percentage = CInt(Math.Min((progress / total) * 90, 90))

                    ' Wichtig: Event wird mit Modus "CreateDisplay" ausgelöst
                    If Percentage > percentageLast Then
                        percentageLast = Percentage
                        RaiseEvent ProgressUpdated(ProgressModeEnum.CreateDisplay, Percentage)
                    End If

                    .Rows.Add(DR)
                Next

                .AcceptChanges()
                LogMessage("PushCacheToDataTable: VOR End SyncLock", , LogLevelEnum.Debug)
                ' SaveCache runs before the swap. PullSelectionFromDataTable therefore still reads
                ' the marks from the old table.
                If Not My.Settings.Debug Then
                    SaveCache()
                End If
            End With
        End SyncLock

        RaiseEvent ProgressUpdated(ProgressModeEnum.CreateDisplay, 95)
        SwitchDataTable(tempTable)

        RaiseEvent ProgressUpdated(ProgressModeEnum.CreateDisplay, 100)
        LogMessage("PushCacheToDataTable: Nach End SyncLock", , LogLevelEnum.Debug)

    End Sub

    ''' <summary>
    ''' Ließt den Inhalt der Daten540-DB-bezogenen Kopfdaten aus und überträgt sie in den entsprechendenen Cache-Record
    ''' </summary>
    ''' <param name="CR">Cache-Record</param>
    Friend Sub ReadDocumentData(documentOrigin As DocServer.Document, Session As DocServer.Session, CR As CacheRecord)
        ' Die Daten werden immer in einen CacheRecord gegossen
        ' Die SumientJournal-Daten kommen bei Bedarf von toggle
        Dim postingLast As DocServer.JournalPosting = Nothing
        ' Fills a record from an open document. Dates, counts and sums come from the shown
        ' document, which is the simulated copy when simulating; the header data always comes from
        ' the original. Counts of pending bookings come from suggestions created at the simulation
        ' date or at Now. If the file is missing, the method stops early with ErrorMessage set and
        ' the remaining fields unchanged.
        Dim postingLastRegular As DocServer.JournalPosting = Nothing
        Dim postingFirstRegular As DocServer.JournalPosting = Nothing
        Dim documentToShow As DocServer.Document = Nothing
        ' Only when a simulation date is set and Toggle is True does the document get replaced by
        ' a secondary copy at that date; every other combination uses the original.
        If Not _SimulationDate.HasValue Or Not Toggle Then ' Also "Live", oder ein Vorher-Zustand
            documentToShow = documentOrigin
        Else
            documentToShow = Session.CreateSecondaryDocument(_SimulationDate.Value, documentOrigin)
            ' The copy gets the temporary "Zinsen bis heute" posting at the simulation date, as an
            ' open statement has it at today, so its sums hold the interest up to that date.
            If documentToShow.Journal.Count > 0 Then documentToShow.Journal.Add(New DocServer.JournalPosting(documentToShow, True) With {.Date = _SimulationDate.Value}, DocServer.PostingEnums.PostingAddFlags.NORMAL)
        End If
        With CR
            Try
                ' Speicherdatum takes the file's write time here. This is what later tells
                ' AddInformation that the record is up to date.
                If File.Exists(documentOrigin.Filename) Then
                    Dim FI As New FileInfo(documentOrigin.Filename)
                    .Speicherdatum = FI.LastWriteTime
                    .FileLastWriteTime = FI.LastWriteTime
                    .FileSize = FI.Length
                Else
                    .ErrorMessage = String.Format("Datei {0} Existiert nicht!", documentOrigin.Filename)
                    LogMessage(String.Format("ReadDocumentData ... Datei {0} Existiert nicht!", documentOrigin.Filename), , LogLevelEnum.Errors)
                    Exit Sub
                End If
            Catch ex As Exception
                LogMessage(String.Format("ReadDocumentData: Exception bei {0}:  {1}", documentOrigin.Filename, ex), , LogLevelEnum.Errors)
                .ErrorMessage = String.Format("ReadDocumentData: Exception bei {0}:  {1}", documentOrigin.Filename, ex)
                Exit Sub
            End Try

            If documentToShow.Postings IsNot Nothing AndAlso documentToShow.Postings.Count > 0 Then
                postingLast = documentToShow.Postings.Last
                Try
                    ' Only non-temporary postings, sorted by date. If every posting is temporary,
                    ' Last throws, the Catch below swallows it, and the counts from this block are
                    ' not set.
                    Dim ActualPostingList = (From z In documentToShow.Postings Where Not z.IsTemporary Order By z.Date)
                    With CR
                        .AnzahlBuchungen = ActualPostingList.Count
                        postingLastRegular = ActualPostingList.Last
                        .LetzteBuchung = postingLastRegular.Date
                        Try
                            postingFirstRegular = (From z In ActualPostingList Select z).First
                        Catch ex As Exception
                        End Try
                    End With
                    ' Payments are the regular postings whose base type is Payment. Without any
                    ' payments, LetzteZahlung is cleared.
                    Dim ActualPaymentList = (From z In ActualPostingList Where z.PostingBaseType = DocServer.PostingEnums.PostingBaseTypeEnum.Payment Order By z.Date)
                    With CR
                        .AnzahlZahlungen = ActualPaymentList.Count
                        If .AnzahlZahlungen > 0 Then
                            postingLastRegular = ActualPaymentList.Last
                            .LetzteZahlung = postingLastRegular.Date
                        Else
                            .LetzteZahlung = Nothing
                        End If
                    End With
                Catch ex As Exception
                    ' Sollte nicht vorkommen, fehlt nur postingLastRegular
                End Try
                If postingFirstRegular IsNot Nothing Then .ErsteBuchung = postingFirstRegular.Date
                If postingLast IsNot Nothing Then
                    ' These totals come from documentToShow, so during simulation they are the
                    ' values at the simulation date.
                    .Restschuld = documentToShow.SumOverall
                    .Kosten = documentToShow.SumOfCosts
                    .Zinsen = documentToShow.SumOfInterests
                    .Forderungen = documentToShow.SumOfDebits
                    .Zahlungen = documentToShow.SumOfPayments
                    Try
                        ' The remaining balance of each account group is read from the last
                        ' posting's RestList. If a group is missing, the exception is logged and
                        ' the later fields are still filled.
                        .RestHF = postingLast.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.MainDebit).Balance
                        .RestHfZinsen = postingLast.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.MainDebitInterest).Balance
                        .RestKosten = postingLast.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.Costs).Balance
                        .RestKostenZinsen = postingLast.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.CostInterest).Balance
                        .RestVzKosten = postingLast.RestList.Value(EVVONEX.DocServer.AccountGroup.AccountGroupEnum.InterestedCosts).Balance
                    Catch ex As Exception
                        LogMessage($"Exeption beim Laden der RestDaten der FA: {documentToShow.Filename}: {ex.Message}", , LogLevelEnum.Errors)
                    End Try
                    Dim MonatsZahlungen As Decimal = 0
                    Dim MonatsZahlungenAktuell As Decimal = 0
                    ' Both methods return their totals through the argument, which is why they
                    ' start as zeroed locals.
                    documentToShow.Journal.GetLastMonthsPayments(MonatsZahlungen)
                    documentToShow.Journal.GetCurrentMonthsPayments(MonatsZahlungenAktuell)
                    .ZahlungenLetzterMonat = MonatsZahlungen
                    .ZahlungenAktuellerMonat = MonatsZahlungenAktuell
                End If
            Else
                ' A document without postings gets every count, date and sum reset to zero or
                ' Nothing, so values from an earlier read do not remain.
                LogMessage(String.Format("ReadData: Datei enthält KEINE Buchungen: {0} ", documentOrigin.Filename), , LogLevelEnum.Debug)
                .AnzahlBuchungen = 0
                .AnzahlZahlungen = 0
                .ErsteBuchung = Nothing
                .LetzteBuchung = Nothing
                .LetzteZahlung = Nothing
                .ZahlungenLetzterMonat = 0
                .ZahlungenAktuellerMonat = 0
                .Restschuld = 0
                .Kosten = 0
                .Zinsen = 0
                .Forderungen = 0
                .Zahlungen = 0
                .RestHF = 0
                .RestHfZinsen = 0
                .RestKosten = 0
                .RestKostenZinsen = 0
                .RestVzKosten = 0
            End If
            ' Reads the first debtor (index 0) and the creditor from the original header. These
            ' lines are outside the Try, so a missing debtor ends the method, and GetFileData or
            ' UpdateCacheRecordPriority logs it.
            .Gläubiger = documentOrigin.Head.Gläubiger.DisplayName
            .Schuldner = documentOrigin.Head.Schuldner(0).DisplayName
            Try
                .SchuldnerIBAN = documentOrigin.Head.Schuldner(0).IBAN
                .SchuldnerKontoinhaber = documentOrigin.Head.Schuldner(0).KontoInhaber
                .SchuldnerVorname = documentOrigin.Head.Schuldner(0).Vorname
                .SchuldnerName = documentOrigin.Head.Schuldner(0).Name
                .Mieternummer = documentOrigin.Head.Mieternummer
                .Vertragsnummer = documentOrigin.Head.VertragsNummer
                .InSachen = documentOrigin.Head.InSachen
                .Objekt = documentOrigin.Head.Objekt
                .ObjektSuche = documentOrigin.Head.ObjektSuchdaten
                .Debitor = documentOrigin.Head.Schuldner(0).Debitor
            Catch ex As Exception
                LogMessage($"Exeption beim Laden der neuen Daten der FA: {documentToShow.Filename}: {ex.Message}", , LogLevelEnum.Errors)
            End Try
            If documentOrigin.Head.Gläubiger.EMail IsNot Nothing Then
                .GläubigerEmail = documentOrigin.Head.Gläubiger.EMail
            Else
                .GläubigerEmail = ""
            End If
            If documentOrigin.Head.Schuldner(0).EMail IsNot Nothing Then
                .SchuldnerEmail = documentOrigin.Head.Schuldner(0).EMail
            Else
                .SchuldnerEmail = ""
            End If
            .Aktenzeichen = documentOrigin.Head.Aktenzeichen
            .LinkedDocuments = documentOrigin.DocumentLinks.items.Count

            ' WVL is only assigned when the header has one. Otherwise the record keeps its earlier
            ' value.
            If documentOrigin.Head.WVL.HasValue Then
                If documentOrigin.Head.WVL.HasValue Then
                    .WVL = documentOrigin.Head.WVL
                End If
            End If

            ' Suggestions are only created when regular postings exist. The simulation date is
            ' used only when both Toggle and a date are set; otherwise Now is used.
            If documentToShow.SuggestedPostings IsNot Nothing AndAlso documentToShow.RegularPostings IsNot Nothing AndAlso documentToShow.RegularPostings.Count > 0 Then
                If Toggle AndAlso _SimulationDate.HasValue Then
                    documentToShow.CreateSuggestions(_SimulationDate.Value, Nothing)
                Else
                    documentToShow.CreateSuggestions(Now, Nothing)
                End If
            End If

            Dim p As Integer = 0
            Dim f As Integer = 0
            CR.VorliegendeForderungen = 0
            CR.VorliegendeZahlungen = 0
            ' Adds up the pending amounts by base type. Payments go to VorliegendeZahlungen; Debit
            ' and Reposting go to VorliegendeForderungen; other types and zero amounts are
            ' skipped. For example, a pending payment of 50 and a debit of 300 give 50 and 300.
            If documentToShow.SuggestedPostings IsNot Nothing AndAlso documentToShow.SuggestedPostings.Count > 0 Then
                LogMessage($"ReadDocumentData {documentToShow.Filename}: {documentToShow.SuggestedPostings.Count} vorliegende Buchungen gefunden.", , LogLevelEnum.Debug)
                For Each posting In documentToShow.SuggestedPostings.GetAllListEntries
                    If posting.Amount <> 0 Then
                        Select Case posting.PostingBaseType
                            Case DocServer.PostingEnums.PostingBaseTypeEnum.Payment
                                p += 1
                                CR.VorliegendeZahlungen += posting.Amount
                            Case DocServer.PostingEnums.PostingBaseTypeEnum.Debit, DocServer.PostingEnums.PostingBaseTypeEnum.Reposting
                                f += 1
                                CR.VorliegendeForderungen += posting.Amount
                        End Select
                    End If
                Next
            Else
                LogMessage($"ReadDocumentData {documentToShow.Filename}: Keine vorliegenden Buchungen gefunden!", , LogLevelEnum.Debug)
            End If
            If documentToShow.RegularPostings IsNot Nothing AndAlso documentToShow.RegularPostings.Count > 0 Then
                ' Counts the repetitions that are active and whose next date lies after today.
                Dim RPActive = (From z As DocServer.RegularPosting In documentToShow.RegularPostings.Dictionary.Values Where z.Repitition.Active AndAlso z.Repitition.NextDate > Today)
                If RPActive IsNot Nothing Then
                    .AnzahlRBuchungen = (From z In RPActive).Count
                End If
            Else
                .AnzahlRBuchungen = 0
            End If
            Try
                With CR
                    ' Updated is set only here, after the record has been fully read from an
                    ' existing file.
                    If documentOrigin.Filename <> "" AndAlso File.Exists(documentOrigin.Filename) Then
                        Dim FI As New FileInfo(documentOrigin.Filename)
                        .FileLastWriteTime = FI.LastWriteTime
                        .FileSize = FI.Length
                        .Updated = System.DateTime.Now
                    End If
                End With
            Catch ex As Exception
                LogMessage($"ReadDocumentData: Fehler beim Setzen von LastWriteTime oder FileSize oder Updated: {ex.Message}.", , LogLevelEnum.Errors)
            End Try
        End With
    End Sub

    ''' <summary>
    ''' Replaced as a whole by SwitchDataTable and read through dtFiles.
    ''' </summary>
    Private WithEvents _dtFiles As DataTable

    ''' <summary>
    ''' Only an existing file whose name ends in ".367", checked without regard to case, is opened.
    ''' Any other name is logged, and a missing file leaves the record untouched. Each file gets its
    ''' own new session, so the parallel jobs do not share a session.
    ''' </summary>
    Private Sub GetFileData(dateiname As String, ByRef CR As CacheRecord)
        If File.Exists(dateiname) Then
            If dateiname.Trim.ToLower.EndsWith(".367") Then
                ' neue DocServer-Methode:
                Dim P As New FileInfo(dateiname)
                With CR
                    .Speicherdatum = P.LastWriteTime
                    Try
                        .FileLastWriteTime = P.LastWriteTime
                        .FileSize = P.Length
                    Catch ex As Exception
                    End Try
                    Try
                        Dim Session As DocServer.Session = DocServer.Server.NewSession(False)
                        Dim documentOrigin As DocServer.Document = Nothing
                        documentOrigin = Session.Open(dateiname, "", True, True)
                        ReadDocumentData(documentOrigin, Session, CR)
                    Catch ex As Exception
                        LogMessage($"Fehler beim Öffnen oder Auslesen der Datei: {dateiname}: {ex.Message}", , LogLevelEnum.Errors)
                    End Try
                End With
            Else
                LogMessage($"Fehler bei Dateiname: {dateiname}: Falsche Endung!", , LogLevelEnum.Errors)
                ' ungültige Endung oder falscher Pfad
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns the lower-case hex text of the SHA-256 hash of the UTF-8 bytes, 64 characters long.
    ''' Case and spaces change the hash. GetCacheMutexName normalises the path before hashing;
    ''' GetCacheFileName passes the folder as it is.
    ''' </summary>
    Public Shared Function GetFolderHash(ByVal folderPath As String) As String
        Using sha256 As SHA256 = SHA256.Create()
            Dim bytes As Byte() = Encoding.UTF8.GetBytes(folderPath)
            Dim hashBytes As Byte() = sha256.ComputeHash(bytes)
            Return BitConverter.ToString(hashBytes).Replace("-", "").ToLower()
        End Using
    End Function

    ''' <summary>
    ''' The Local\ prefix makes the mutex visible only within the current user session. Hashing the
    ''' trimmed, lower-cased path gives each cache file its own mutex.
    ''' </summary>
    Private Shared Function GetCacheMutexName(cacheFilePath As String) As String
        Return "Local\BELTENIX367_FMCache_" & GetFolderHash(cacheFilePath.Trim().ToLowerInvariant())
    End Function

    ''' <summary>
    ''' An AbandonedMutexException means the previous owner ended without releasing the mutex;
    ''' ownership still passes to this thread, so it counts as acquired. Any other failure disposes
    ''' the mutex and returns False. A timeout returns False but leaves the mutex for
    ''' ReleaseCacheMutex to dispose.
    ''' </summary>
    Private Shared Function TryEnterCacheMutex(cacheFilePath As String, timeoutMs As Integer, ByRef mutex As Mutex) As Boolean
        mutex = Nothing
        Try
            mutex = New Mutex(False, GetCacheMutexName(cacheFilePath))
            Try
                Return mutex.WaitOne(timeoutMs)
            Catch ex As AbandonedMutexException
                Return True
            End Try
        Catch ex As Exception
            If mutex IsNot Nothing Then
                mutex.Dispose()
                mutex = Nothing
            End If
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The mutex is released only if it was acquired and is always disposed. ReleaseMutex throws
    ''' when called from a thread that does not own it, and that error is swallowed.
    ''' </summary>
    Private Shared Sub ReleaseCacheMutex(mutex As Mutex, lockAcquired As Boolean)
        If mutex Is Nothing Then Exit Sub

        Try
            If lockAcquired Then mutex.ReleaseMutex()
        Catch
        Finally
            mutex.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Puts the loaded instance straight into _SessionCache. Any read failure is logged and
    ''' reported as False, so Create builds a fresh cache.
    ''' </summary>
    Private Shared Function LoadIfCacheExists(Folder As String) As Boolean
        Dim cacheFile As String = GetCacheFileName(Folder)
        If File.Exists(cacheFile) Then
            Try
                _SessionCache = LoadCache(cacheFile)
                Return True
            Catch ex As Exception
                Try
                    LogMessage($"Cache konnte nicht geladen werden und wird neu aufgebaut: {cacheFile}: {ex.Message}", , LogLevelEnum.Errors)
                Catch
                End Try
            End Try
        End If
        Return False
    End Function
    ''' <summary>
    ''' Saves only in live mode: with a simulation date or Toggle set, nothing is written, so
    ''' simulated values never reach the file. Marks from the grid are pulled in first. Json.NET
    ''' then writes only the DataMember properties, because of the DataContract attribute.
    ''' </summary>
    Public Sub SaveCache(Optional ByVal Filename As String = "")
        If Not _SimulationDate.HasValue AndAlso Not Toggle Then
            ' Es wird pro Tag immer nur mit einer Session gearbeitet, daher wird hier AUCH immer die interessierende Datei mit ALLEN Propertieswerten geschrieben, die dokumentiert werden sollen!
            PullSelectionFromDataTable()
            Dim temp As String = JsonConvert.SerializeObject(Me, Formatting.Indented)
            SaveCacheFileSafe(If(String.IsNullOrEmpty(Filename), CacheFileName, Filename), temp)
        End If
    End Sub

    ''' <summary>
    ''' Makes three attempts, sleeping 100, 200 and 300 ms after each failure. Then it reads the
    ''' .bak copy, still locked under the main file's name, and failures there are thrown directly.
    ''' If no backup exists, the last exception from the attempts is thrown again.
    ''' </summary>
    Public Shared Function LoadCache(Filename As String) As Cache
        Dim lastException As Exception = Nothing

        For count As Integer = 1 To 3
            Try
                Return LoadCacheFileSafe(Filename, Filename)
            Catch ex As Exception
                lastException = ex
                Thread.Sleep(100 * count)
            End Try
        Next

        Dim backupFilename As String = Filename & ".bak"
        If File.Exists(backupFilename) Then
            Return LoadCacheFileSafe(backupFilename, Filename)
        End If

        If lastException IsNot Nothing Then
            Throw lastException
        End If

        Throw New FileNotFoundException("Cache-Datei wurde nicht gefunden.", Filename)
    End Function

    ''' <summary>
    ''' readFilename and lockFilename are separate so that the backup can be read while holding the
    ''' main cache's mutex, which is the mutex SaveCacheFileSafe takes. The file is read and
    ''' deserialized while the lock is held.
    ''' </summary>
    Private Shared Function LoadCacheFileSafe(readFilename As String, lockFilename As String) As Cache
        Dim mutex As Mutex = Nothing
        Dim lockAcquired As Boolean = TryEnterCacheMutex(lockFilename, 5000, mutex)

        If Not lockAcquired Then
            Throw New IOException("Cache-Datei ist momentan durch einen anderen Prozess gesperrt.")
        End If

        Try
            Dim jsonString As String = File.ReadAllText(readFilename)
            Dim Result As Cache = JsonConvert.DeserializeObject(Of Cache)(jsonString)
            Return Result
        Finally
            ReleaseCacheMutex(mutex, lockAcquired)
        End Try
    End Function

    ''' <summary>
    ''' Waits up to 2 seconds for the lock and otherwise skips the save with a log line. The JSON is
    ''' first written to a temporary file named with the process id and a GUID, so concurrent
    ''' writers never share a temporary file. File.Replace then puts it in place and keeps the old
    ''' file as .bak. If Replace fails, the old file is copied to .bak by hand and the temporary
    ''' file is moved in.
    ''' </summary>
    Private Shared Sub SaveCacheFileSafe(cacheFilePath As String, jsonString As String)
        Dim mutex As Mutex = Nothing
        Dim lockAcquired As Boolean = TryEnterCacheMutex(cacheFilePath, 2000, mutex)

        If Not lockAcquired Then
            Try
                LogTools.LogMessage($"Cache-Speichern übersprungen, Datei ist gesperrt: {cacheFilePath}", , LogLevelEnum.Errors)
            Catch
            End Try
            Return
        End If

        Dim tempFilename As String = Nothing

        Try
            Dim cacheDirectory As String = Path.GetDirectoryName(cacheFilePath)
            If Not Directory.Exists(cacheDirectory) Then Directory.CreateDirectory(cacheDirectory)

            tempFilename = cacheFilePath & "." & Process.GetCurrentProcess().Id.ToString() & "." & Guid.NewGuid().ToString("N") & ".tmp"
            Dim backupFilename As String = cacheFilePath & ".bak"

            File.WriteAllText(tempFilename, jsonString, Encoding.UTF8)

            If File.Exists(cacheFilePath) Then
                Try
                    If File.Exists(backupFilename) Then File.Delete(backupFilename)
                    File.Replace(tempFilename, cacheFilePath, backupFilename, True)
                Catch
                    Try
                        File.Copy(cacheFilePath, backupFilename, True)
                    Catch
                    End Try
                    If File.Exists(cacheFilePath) Then File.Delete(cacheFilePath)
                    File.Move(tempFilename, cacheFilePath)
                End Try
            Else
                File.Move(tempFilename, cacheFilePath)
            End If
        Catch ex As Exception
            Try
                LogTools.LogMessage($"Cache konnte nicht gespeichert werden: {cacheFilePath}: {ex.Message}", , LogLevelEnum.Errors)
            Catch
            End Try
        Finally
            Try
                ' A temporary file left over after a failure is deleted before the mutex is
                ' released.
                If tempFilename IsNot Nothing AndAlso File.Exists(tempFilename) Then File.Delete(tempFilename)
            Catch
            End Try

            ReleaseCacheMutex(mutex, lockAcquired)
        End Try
    End Sub
    ''' <summary>
    ''' CacheFileName and CurrentCacheFileName give the same path. Only the public one is visible
    ''' outside the class.
    ''' </summary>
    Private ReadOnly Property CacheFileName As String
        Get
            Return GetCacheFileName(_Folder)
        End Get
    End Property

    Public ReadOnly Property CurrentCacheFileName As String
        Get
            Return GetCacheFileName(_Folder)
        End Get
    End Property

    ''' <summary>
    ''' Creates the cache directory under the local application data folder if needed. The file name
    ''' is the 64-character hash of Folder plus ".cache367", so each document folder has its own
    ''' cache file.
    ''' </summary>
    Private Shared Function GetCacheFileName(Folder As String) As String
        Dim cachePath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Muster Software", "Forderungsaufstellung367")
        If Not Directory.Exists(cachePath) Then
            Directory.CreateDirectory(cachePath)
        End If

        Dim fileName As String = GetFolderHash(Folder)
        Return Path.Combine(cachePath, $"{fileName}.cache367")
    End Function

    Public Sub ClearFiles()
        CacheTools.ClearFiles()
    End Sub

    ''' <summary>
    ''' Drops the timer reference, replaces non-empty queues, deletes the file ignoring errors, and
    ''' resets the table and the record list. With _dtFiles set to Nothing, FillList or InitialLoad
    ''' must create a table again before PushCacheToDataTable can run.
    ''' </summary>
    Public Sub DeleteCacheFile()
        If processingTimer IsNot Nothing Then
            processingTimer = Nothing
        End If
        If priorityQueue IsNot Nothing AndAlso priorityQueue.Count > 0 Then
            priorityQueue = New Collections.Concurrent.ConcurrentQueue(Of Action)
        End If
        If updateQueue IsNot Nothing AndAlso updateQueue.Count > 0 Then
            updateQueue = New Collections.Concurrent.ConcurrentQueue(Of Action)
        End If

        If File.Exists(CacheFileName) Then
            Try
                Kill(CacheFileName)
            Catch ex As Exception
            End Try
        End If
        LogMessage("DeleteCacheFile: _dtFiles=Nothing", , LogLevelEnum.Debug)
        _dtFiles = Nothing
        LogMessage("DeleteCacheFile: _CacheRecordsList = New List(Of CacheRecord)", , LogLevelEnum.Debug)
        _CacheRecordsList = New List(Of CacheRecord)
    End Sub
    ''' <summary>
    ''' Deletes only the cache file for the given folder and ignores errors. No instance state is
    ''' touched.
    ''' </summary>
    Public Shared Sub DeleteCacheFile(Folder As String)
        Dim CacheFileName As String = GetCacheFileName(Folder)
        If File.Exists(CacheFileName) Then
            Try
                Kill(CacheFileName)
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Finds a record by comparing its Fullpath with the trimmed name, ignoring case. If none is
    ''' found, a new record with a lower-cased Fullpath is built, and its Pfad and Dateiname keep
    ''' the original case. The new record is added to the list only when the flag is True; otherwise
    ''' changes to it are lost. For example, "C:\Akten\Fall.367" with no match gives Fullpath
    ''' "c:\akten\fall.367", Pfad "C:\Akten" and Dateiname "Fall". An empty name throws
    ''' ArgumentException.
    ''' </summary>
    Public Function GetCacheRecordByFullpath(filename As String, Optional AddToCacheRecordListIfNotFound As Boolean = False) As CacheRecord
        If String.IsNullOrEmpty(filename) Then
            Throw New ArgumentException("Der Dateipfad darf nicht leer sein.", NameOf(filename))
        End If

        Dim Found As New CacheRecord
        Found = CacheRecordList.FirstOrDefault(Function(record) String.Equals(record.Fullpath, filename.Trim, StringComparison.OrdinalIgnoreCase))

        If Found Is Nothing Then
            Found = New CacheRecord
            Found.Fullpath = filename.Trim.ToLower
            Found.Pfad = Path.GetDirectoryName(filename)
            Found.Dateiname = Path.GetFileNameWithoutExtension(filename)
            If AddToCacheRecordListIfNotFound Then _CacheRecordsList.Add(Found)
            ' Cache immer implizit anlegen, da sonst keine Warteschleife für Monitortimer angelegt werden kann, die dann irgendwann das Update an das Control weitergibt.
        End If

        GetCacheRecordByFullpath = Found
    End Function

End Class
