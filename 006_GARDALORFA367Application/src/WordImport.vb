' Imports a filled-in Word document into a new DocServer.Document and saves it as a ".367" XML
' file. WinwordDocImport opens the file in Word with auto macros off, Import refreshes the
' "zähler" counter field, ImportHeader reads bookmarks and document variables into the head, and
' GetPostings with readLine walks the table cells after that bookmark to build postings. Every
' helper works on the shared fields _Application, _ActiveDocument and _Session, so
' WinwordDocImport must set them before the other methods run. WordApp caches one
' Word.Application, attaches to a running Word or starts one, and remembers whether it started it
' so CloseApplication quits only that instance.
Partial Public Class WordImport

  Private Shared _Application As Microsoft.Office.Interop.Word.Application
  Private Shared _ActiveDocument As Microsoft.Office.Interop.Word.Document
  Private Shared _System As Microsoft.Office.Interop.Word.System
  Private Shared _Session As DocServer.Session


  Private Shared _Loading As Boolean = False

  ''' <summary>
  ''' Fills doc367.Head from the active Word document and returns the posting count from the
  ''' "zähler" bookmark, or 0 when that bookmark is missing, which Import treats as "no postings".
  ''' IsLoading is set before the Hauptforderung interest is loaded and reset only at the end, so
  ''' the head values set in between run while the head is marked as loading.
  ''' </summary>
  Private Shared Function ImportHeader(doc367 As DocServer.Document) As Integer

    With doc367.Head
      Dim Adrid As String
      Dim Adrdbf As String
      Dim Akttyp As String
      Dim Aktid As String

      With .festgesetzteKosten
        .LoadValue(DocBookmarks.ZPO104iZins(_ActiveDocument))
      End With

      With .Hauptforderung
        doc367.Head.IsLoading = True   'Hier muss ausnahmsweise mal eine Zinsberechnung unterdrückt werden!
        .LoadValue(DocBookmarks.HFZins(_ActiveDocument))
      End With

      .Zinstage = DocVars.Zinstage(_ActiveDocument)

      SchuldnerLesen(.Schuldner(0))
      GläubigerLesen(.Gläubiger)
      ' A parsed creditor whose name fields total fewer than 10 characters is replaced by the
      ' session default. For example, a 6-character Name with empty Name2 and Vorname gives 6 <
      ' 10.
      If Len(.Gläubiger.Name & .Gläubiger.Name2 & .Gläubiger.Vorname) < 10 Then
        _Session.LoadDefaultGlaeubiger(.Gläubiger)
      End If
      HFLesen(.Hauptforderung.Amount)
      InSachenLesen(.InSachen)

      AktenzeichenLesen(.Aktenzeichen)
      ZinsberechnungLesen(.Zinstage)

      Adrid = DocVars.AdressatID(_ActiveDocument)
      Adrdbf = DocVars.AdressatDbf(_ActiveDocument)
      Akttyp = DocVars.DokumentDbf(_ActiveDocument)
      Aktid = DocVars.DokumentID(_ActiveDocument)

      ' Debtor and creditor are reloaded from orgConnection only when both the address and the
      ' document variables name "BT.DBF" with the same 8-character ID. This overwrites what was
      ' parsed from the bookmarks.
      If Adrdbf = Akttyp And Akttyp = "BT.DBF" AndAlso Adrid = Aktid And Len(Adrid) = 8 Then
        _Session.orgConnection.readBeteiligten(.Schuldner(0), Adrid)
        _Session.orgConnection.readMandant1(.Gläubiger, DocVars.AkteID(_ActiveDocument))
      End If

      If _ActiveDocument.Bookmarks.Exists("zähler") Then
        ImportHeader = DocBookmarks.Zähler(_ActiveDocument)
      Else
        ImportHeader = 0
      End If
      .IsLoading = False
    End With

  End Function

  ''' <summary>
  ''' Splits bookmark text into name parts and an optional address line. Unset slots of trennzeichen
  ''' hold Chr(0), so they also act as separators. Example "Dr. Max Muster\rHauptstr. 1, 12345
  ''' Berlin" gives Titel "Dr. ", Vorname "Max", Name "Muster", Strasse "Hauptstr. 1", PLZ "12345"
  ''' and Ort "Berlin".
  ''' </summary>
  Private Shared Sub FillAdresse(ByVal Partei As EVVONEX.DocServer.Adresse, ByVal WithText As String)
    Dim trennzeichen(4) As Char
    'Stringteile für jede Zeile aufteilen
    trennzeichen(0) = Chr(&HD)
    ' The first split uses only CR, so a line break inside the first line via LF or VT is handled
    ' by the second split, which keeps only the part before it.
    Dim zeile() As String = WithText.Split(trennzeichen, StringSplitOptions.RemoveEmptyEntries)
    trennzeichen(1) = Chr(&HA)
    trennzeichen(2) = Chr(&HB)
    trennzeichen(3) = ","c
    Dim zeilenteile() As String = If(zeile.Length > 0, zeile(0), "").Split(trennzeichen, StringSplitOptions.RemoveEmptyEntries)
    'Stringteile für Namensteile bei Leerzeichen splitten.
    trennzeichen(4) = " "c
    Dim namensteile() As String = If(zeilenteile.Length > 0, zeilenteile(0), "").Split(trennzeichen, StringSplitOptions.RemoveEmptyEntries)
    Dim j As Integer

    ' All name fields are reset first, so leftovers from an earlier load never mix with the parsed
    ' parts. Strasse, PLZ and Ort are only overwritten when an address line exists.
    Partei.Vorname = ""
    Partei.Name = ""
    Partei.Name2 = ""
    Partei.Zusatz = ""
    Partei.Titel = ""

    j = 0
    Do While j < namensteile.Length AndAlso isTitle(namensteile(j))
      Partei.Titel &= namensteile(j) & " "
      j += 1
    Loop
    ' Vorname is only taken when the last name part is longer than one character. For "Max M" the
    ' last part "M" fails this test, so "Max" becomes Name and "M" becomes Name2.
    If j < namensteile.Length AndAlso Microsoft.VisualBasic.RTrim(namensteile(namensteile.Length - 1)).Length > 1 Then
      Partei.Vorname = namensteile(j)
      j += 1
    End If
    If j < namensteile.Length Then
      Partei.Name = namensteile(j)
      j += 1
    End If
    If j < namensteile.Length Then
      Partei.Name2 = namensteile(j)
      j += 1
    End If
    ' Any parts beyond Vorname, Name and Name2 are joined into Zusatz, each followed by a space.
    Do While j < namensteile.Length
      Partei.Zusatz &= namensteile(j) & " "
      j += 1
    Loop

    If zeile.Length > 1 Then
      'mehr als 1 Zeile = Adressteil enthalten
      trennzeichen(4) = Chr(0)
      Dim adresse() As String = zeile(1).Split(trennzeichen, StringSplitOptions.RemoveEmptyEntries)
      Partei.Strasse = adresse(0)
      If adresse.Length > 1 Then
        ' PLZ is the leading digit run without comma or dot, and Ort is the rest after that many
        ' characters, left-trimmed. For example, "12345 Berlin" gives "12345" and "Berlin".
        Partei.PLZ = LeftNumbers(Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.RTrim(adresse(1))), False)
        Partei.Ort = Microsoft.VisualBasic.LTrim(Microsoft.VisualBasic.Mid(Microsoft.VisualBasic.LTrim(adresse(1)), Len(Partei.PLZ) + 1))
      End If
    End If

  End Sub

  ''' <summary>
  ''' Returns the leading run of digits, plus commas and dots when WithCommaAndDot is set. Mid past
  ''' the end yields "", which fails Like and ends the loop, so empty input returns "". For example,
  ''' "360 Tage" gives "360" and "1.234,50 EUR" gives "1.234,50".
  ''' </summary>
  Public Shared Function LeftNumbers(StrText As String, Optional WithCommaAndDot As Boolean = True) As String
    Dim iCharPos As Integer = 1
    Dim rValue As String = ""
    Dim MatchChars As String = "[0123456789]"

    If WithCommaAndDot Then
      MatchChars = "[0123456789,.]"
    End If

    While Mid(StrText, iCharPos, 1) Like MatchChars
      rValue &= Mid(StrText, iCharPos, 1)
      iCharPos += 1
    End While

    Return rValue
  End Function

  Private Shared Sub SchuldnerLesen(ByVal Schuldner As EVVONEX.DocServer.Adresse)

    Dim Zeile As String = DocBookmarks.Schuldner(_ActiveDocument)
    FillAdresse(Schuldner, Zeile)

  End Sub

  Private Shared Sub GläubigerLesen(ByVal Gläubiger As EVVONEX.DocServer.Adresse)

    Dim Zeile As String = DocBookmarks.Gläubiger(_ActiveDocument)
    FillAdresse(Gläubiger, Zeile)

  End Sub

  Private Shared Sub AktenzeichenLesen(ByRef Aktenzeichen As String)
    Aktenzeichen = DocBookmarks.Aktenzeichen(_ActiveDocument)
  End Sub

  Private Shared Sub InSachenLesen(ByRef InSachen As String)
    InSachen = DocBookmarks.InSachen(_ActiveDocument)
  End Sub

  ''' <summary>
  ''' Chooses the interest day-count method from the number at the start of the bookmark text.
  ''' </summary>
  Private Shared Sub ZinsberechnungLesen(ByRef Zinsberechnung As DocServer.Kopfdaten.Zinsmethode)
    Dim methode As String = ""
    'In der Methode Kanzlei tauchen in der Textmarke Zeilenumbrüche auf. Bei allen anderen Methoden ist die Zinsberechnung
    'in /KOPFDATEN/NOTICE/TEXT Method="" abgelegt.
    methode = LTrim(RTrim(DocBookmarks.Zinsberechnung(_ActiveDocument)))
    ' For "360/360" this gives "360". Text without leading digits gives "", so CInt throws, the
    ' error is reported and zmethode stays 0.
    methode = LeftNumbers(methode)
    Dim zmethode As Integer
    Try
      zmethode = CInt(methode)
    Catch ex As Exception
      DocServer.reporting.ErrorMessage("Fehler beim Auslesen/Ermitteln der Zinsmethode!", ex)

    End Try

    ' A value of 0, which includes a parse failure, or 360 selects 30/360. Any other number, e.g.
    ' 365, selects act/act.
    If zmethode = 0 OrElse zmethode = 360 Then
      Zinsberechnung = DocServer.Kopfdaten.Zinsmethode.kfm_30_360
    Else
      Zinsberechnung = DocServer.Kopfdaten.Zinsmethode.act_act
    End If

  End Sub




  ''' <summary>
  ''' The amount is only changed when the trimmed text is numeric. The implicit String-to-Decimal
  ''' conversion uses the current culture, and if it throws the amount becomes 0; otherwise the
  ''' value loaded earlier in ImportHeader is kept.
  ''' </summary>
  Private Shared Sub HFLesen(ByRef HauptforderungAmount As Decimal)
    Dim Zeile As String = RTrim(LTrim(DocBookmarks.Hauptforderung(_ActiveDocument)))

    'Wenn Hauptforderung im Word-Format Zahl ist, interpretieren
    If IsNumeric(Zeile) Then
      Try
        HauptforderungAmount = Zeile
      Catch ex As Exception
        HauptforderungAmount = 0.0
      End Try
    End If

  End Sub

  ''' <summary>
  ''' Reads five consecutive cells starting at the current selection, then moves 13 and then 1 more
  ''' cell. The selection therefore ends 18 cells after the first one read, and the next call starts
  ''' there, so the table layout must match this stride. The last move is guarded because it can
  ''' fail at the end of the table.
  ''' </summary>
  Private Shared Function readLine(ByVal doc As Microsoft.Office.Interop.Word.Document, head As DocServer.Kopfdaten) As DocServer.OldPosting
    Dim zeile1 As String
    Dim zeile2 As String
    Dim zeile3 As String
    Dim zeile4 As String
    Dim zeile5 As String

    With doc.Application.Selection

      zeile1 = .Range.Text
      .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)
      zeile2 = .Range.Text
      .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)
      zeile3 = .Range.Text
      .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)
      zeile4 = .Range.Text
      .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)
      zeile5 = .Range.Text
      .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 13)    'Nächste Zeile wählen
      Try
        .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)   'letzte Zelle der vorigen Zeile auswählen
      Catch ex As Exception

      End Try

      Try
        ' If the posting cannot be built from the cell texts, Nothing is returned and GetPostings
        ' skips this row.
        Dim op As New DocServer.OldPosting(zeile1, zeile2, zeile3, zeile4, zeile5, head.festgesetzteKosten, head.document)
        Return op
      Catch ex As Exception
        Return Nothing
      End Try

    End With

  End Function

  ''' <summary>
  ''' Matches are exact and case-sensitive, so "Prof. Dr." written with a space is split first and
  ''' each part is matched on its own.
  ''' </summary>
  Private Shared Function isTitle(ByVal text As String) As Boolean

    Select Case text
      Case "Prof."
        isTitle = True
      Case "Dr."
        isTitle = True
      Case "Prof.Dr."
        isTitle = True
      Case Else
        isTitle = False
    End Select

  End Function

  ''' <summary>
  ''' Runs the whole import while an info form shows progress. It returns Nothing only when opening
  ''' the file fails.
  ''' </summary>
  Public Shared Function WinwordDocImport(ByVal DocFileName As String, session As DocServer.Session) As DocServer.Document

    Dim frm As New frmInfo
    frm.lblInfo.Text = "Microsoft Winword wird gestartet."
    frm.Refresh()
    frm.Show()

    frm.Refresh()

    _Application = WordApp.Application

    frm.lblInfo.Text = "Dokument wird geöffnet."
    frm.Refresh()

    _Session = session
    Try
      'Autostart-Makros deaktivieren
      Dim dummy = _Application.WordBasic
      ' Auto macros are disabled before opening so that document macros do not run during the
      ' import, and they are enabled again after the document is closed.
      WinwordWordBasic.DisableAutoMacros(_Application, True)

      _ActiveDocument = _Application.Documents.Open(DocFileName)
    Catch ex As Exception
      DocServer.reporting.WriteError("Fehler beim Öffnen der Datei " & DocFileName, ex)
      Return Nothing
    End Try


    Dim Doc367 = session.NewActiveDocument()

    frm.lblInfo.Text = "Forderungsaufstellung wird eingelesen."
    frm.Refresh()

    ' Even when Import stops early, the document is still loaded, saved under a new name and
    ' passed to OnDocSaved.
    Import(Doc367, DocFileName)

    frm.lblInfo.Text = "Daten werden übernommen."
    frm.Refresh()

    _Session.LoadDocument(Doc367, False)
    Doc367.SetFilename(getImportFileName(DocFileName))

    frm.lblInfo.Text = "Dokument wird gespeichert."
    frm.Refresh()
    DocServer.Session.XmlWrite(Doc367.Filename, Doc367, False)

    session.OnDocSaved(Doc367)

    frm.lblInfo.Text = "Word-Dokument wird geschlossen."
    frm.Refresh()

    ' Closes the document Word reports as active without saving, so the Word file on disk is never
    ' changed by the import.
    CType(_Application.ActiveDocument, Microsoft.Office.Interop.Word._Document).Close(SaveChanges:=Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)
    WinwordWordBasic.DisableAutoMacros(_Application, False)

    ' Word is only quit when WordApp started it. CloseApplication additionally requires it to be
    ' invisible.
    If WordApp.StartedByMe Then
      frm.lblInfo.Text = "Word-Dokument wird geschlossen."
      frm.Refresh()
      WordApp.CloseApplication()
    End If

    frm.Close()

    Return Doc367

  End Function

  ''' <summary>
  ''' Finds a file name that does not yet exist. For "a.doc" it tries "a.367", then "a.1.367",
  ''' "a.2.367" and so on.
  ''' </summary>
  Private Shared Function getImportFileName(DocFileName As String) As String
    Dim i As Integer = 0
    Dim FileName As String = IO.Path.ChangeExtension(DocFileName, ".367")
    While System.IO.File.Exists(FileName)
      i += 1
      FileName = IO.Path.ChangeExtension(DocFileName, "." & i & ".367")
    End While

    Return FileName
  End Function

  Private Shared Function Selection() As Microsoft.Office.Interop.Word.Selection

    Selection = _Application.Selection

  End Function

  Private Sub ReadHeader(doc367 As DocServer.Document)


  End Sub

  ''' <summary>
  ''' The counter field must be refreshed before ImportHeader reads it. Forms that still carry
  ''' FirstTime abort before any data is read.
  ''' </summary>
  Private Shared Sub Import(ByVal Doc367 As DocServer.Document, WordFilename As String)

    UpdateZaehler()

    If IsFirstTime() Then
      DocServer.reporting.ErrorMessage("Die angegebene Datei enthält keine Einträge! (" & WordFilename & "). Der Import wird abgebrochen!", Nothing)
      Return
    End If

    If ImportHeader(Doc367) > 0 Then
      ImportPostings(Doc367)
    Else
      MsgBox("Es wurden keine Buchungszeilen gefunden oder Fehler bei der Textmarke 'Zähler'!", vbOKOnly, "Word-Import")
    End If

  End Sub

  ''' <summary>
  ''' Updates the field behind the "zähler" bookmark, so the posting count read afterwards is
  ''' current.
  ''' </summary>
  Private Shared Sub UpdateZaehler()
    If DocBookmarks.GotoBookmark(_ActiveDocument, "zähler") Then
      ' Extends the selection one word to the right so that the field at the bookmark is covered
      ' by Fields.Update.
      Selection().MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdWord, 1, Microsoft.Office.Interop.Word.WdMovementType.wdExtend)
      Selection().Fields.Update()
    End If
  End Sub

  ''' <summary>
  ''' True while the Word form still carries the document variable FirstTime, i.e. it was made from
  ''' the template and never filled in.
  ''' </summary>
  Private Shared Function IsFirstTime() As Boolean
    Return DocVars.FirstTime(_ActiveDocument)
  End Function

  ''' <summary>
  ''' Reads as many posting rows as the "zähler" bookmark counts, starting in the cell after that
  ''' bookmark. Rows that give no posting are skipped.
  ''' </summary>
  Private Shared Function GetPostings(ByVal doc As Microsoft.Office.Interop.Word.Document, Doc367 As DocServer.Document) As DocServer.Journal(Of DocServer.JournalPosting)
    Dim jrnl As New DocServer.Journal(Of DocServer.JournalPosting)(Doc367.AccountManager)
    ' The count is read before the selection moves. If the bookmark cannot be reached, an empty
    ' journal is returned.
    Dim count As Integer = DocBookmarks.Zähler(doc)
    If DocBookmarks.GotoBookmark(doc, "zähler") Then
      ' Steps from the bookmark into the first posting cell. Each readLine call then advances the
      ' selection past its row.
      doc.Application.Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell, 1)
      For i As Integer = 1 To count
        Dim op As DocServer.OldPosting = readLine(doc, Doc367.Head)
        If op IsNot Nothing Then jrnl.Add(op.Posting)
      Next
    End If
    Return jrnl
  End Function

  Private Shared Sub ImportPostings(Doc367 As DocServer.Document)

    ' Postings are first collected in a temporary journal bound to Doc367.AccountManager and then
    ' added to Doc367.Journal with the NORMAL flag.
    Dim jrnl = GetPostings(_ActiveDocument, Doc367)
    For Each jrnlEntry In jrnl.GetAllListEntries
      Doc367.Journal.Add(jrnlEntry, DocServer.PostingEnums.PostingAddFlags.NORMAL)

    Next

  End Sub


End Class

Public Class WordApp

  Private Shared WithEvents myApplication As Microsoft.Office.Interop.Word.Application
  Private Shared _StartedByMe As Boolean = False

  ''' <summary>
  ''' Returns the running processes named "winword", or an empty list, never Nothing.
  ''' </summary>
  Private Shared Function GetProcessList() As List(Of Process)

    Dim pl() As Process = Process.GetProcessesByName("winword")

    If Not pl Is Nothing AndAlso pl.Count > 0 Then
      Return pl.ToList
    Else
      Return New List(Of Process)
    End If

  End Function

  ''' <summary>
  ''' Kills a process only when exactly one Word process is running.
  ''' </summary>
  Private Shared Sub KillProcess()
    Dim pl As List(Of Process) = GetProcessList()

    If pl.Count = 1 Then
      pl(0).Kill()
      My.Application.DoEvents()
    End If

  End Sub

  ''' <summary>
  ''' Returns True when the cached Word instance still answers. It returns False when no Word
  ''' process exists or the cached instance cannot be used.
  ''' </summary>
  Friend Shared Function CheckKillProcesses() As Boolean

    Dim Result As Boolean = False
    'Returns True if OK
    Dim pl As List(Of Process) = GetProcessList()

    If pl Is Nothing OrElse pl.Count = 0 Then
      Return False
    End If

    If myApplication IsNot Nothing Then
      Try
        myApplication.Application.Visible = True
        Result = True
        My.Application.DoEvents()
        Return True
      Catch ex As System.Runtime.InteropServices.COMException
        ' For this one COM error code the cached reference is dropped. With any other COM error it
        ' is kept and the process loop below still runs.
        If ex.ErrorCode = -2147023174 Then
          myApplication = Nothing
        End If
      End Try
    End If

    ' Processes reported as exited are killed and the cached instance is cleared, which makes the
    ' result False.
    For Each p In pl
      Try
        If p.HasExited Then
          p.Kill()
          Result = False
          myApplication = Nothing
        End If
      Catch ex As Exception

      End Try

    Next
    CheckKillProcesses = Result

  End Function

  ''' <summary>
  ''' Returns the cached Word instance after probing it. While the server reports busy, it retries
  ''' up to 20 times at 250 ms intervals, about 5 seconds in all. Any other COM error, or an invalid
  ''' COM object, clears the cache and StartedByMe.
  ''' </summary>
  Friend Shared ReadOnly Property Application() As Microsoft.Office.Interop.Word.Application
    Get
      If myApplication IsNot Nothing Then
        Dim Killed As Boolean = False
        Dim wait As Integer
        For wait = 1 To 20
          Try
            Dim t = myApplication.Application
          Catch ex As System.Runtime.InteropServices.COMException
            If IsServerBusyError(ex.ErrorCode) Then
              Threading.Thread.Sleep(250)
              System.Windows.Forms.Application.DoEvents()
              Continue For
            Else
              Killed = True
              Exit For
            End If
          Catch ex As System.Runtime.InteropServices.InvalidComObjectException
            Killed = True
          End Try
          Exit For
        Next

        If Killed Then
          myApplication = Nothing
          _StartedByMe = False
        End If

      End If

      If myApplication Is Nothing Then
        Dim exMessage As String

        Try
          ' First tries to attach to a running Word. Only if that fails is a new instance created,
          ' and only then is _StartedByMe set.
          myApplication = GetObject(, "Word.Application")
        Catch cex As System.Exception
          exMessage = cex.Message
          If cex.InnerException IsNot Nothing Then
            exMessage &= vbNewLine & cex.InnerException.Message
          End If

          Try
            myApplication = CreateObject("Word.Application")
            _StartedByMe = True
          Catch gex As System.Exception
            exMessage = gex.Message
            If gex.InnerException IsNot Nothing Then
              exMessage &= vbNewLine & gex.InnerException.Message
            End If
            MsgBox(exMessage)
          End Try

        End Try

      End If

      If myApplication Is Nothing Then
        Dim exMessage As String

        Try
          ' Last resort is direct construction, which does not set _StartedByMe. If this also
          ' fails, the property returns Nothing after showing the error.
          myApplication = New Microsoft.Office.Interop.Word.Application
        Catch cex As System.Exception
          'Die vom Programm benötigte Word-version ist vermutlich nicht auf Ihrem Rechner installiert.
          exMessage = "Die vom Programm benötigte Word-version ist vermutlich nicht auf Ihrem Rechner installiert."
          exMessage = cex.Message
          If cex.InnerException IsNot Nothing Then
            exMessage &= vbNewLine & cex.InnerException.Message
          End If
          MsgBox(exMessage)

        End Try

      End If

      Application = myApplication
    End Get
  End Property

  <STAThread()> _
  Private Shared Sub WordQuit()

    ' Releases the COM reference and resets the started flag, so a later call to Application
    ' attaches to or starts Word again.
    ReleaseApplication()
    _StartedByMe = False
    myApplication = Nothing

    My.Application.DoEvents()

  End Sub

  Friend Shared Sub ReleaseApplication()
    If Not myApplication Is Nothing Then
      ' Release errors are ignored, and the cached reference is cleared anyway.
      ReleaseComObject(myApplication)
      myApplication = Nothing
    End If

  End Sub

  Private Shared Sub ReleaseComObject(ByVal ComObjekt As Object)

    Try
      System.Runtime.InteropServices.Marshal.ReleaseComObject(ComObjekt)
    Catch ex As Exception

    End Try

  End Sub

  Friend Shared Sub CloseApplication()

    If myApplication IsNot Nothing Then
      ' Word is only quit when this class started it and it is still invisible. Otherwise the
      ' cached reference is kept.
      If _StartedByMe AndAlso myApplication.Visible = False Then
        Try
          CType(myApplication, Microsoft.Office.Interop.Word._Application).Quit(SaveChanges:=Microsoft.Office.Interop.Word.WdSaveOptions.wdDoNotSaveChanges)
          My.Application.DoEvents()
        Catch ex As Exception

        End Try
        myApplication = Nothing
      End If
    End If

  End Sub

  Friend Shared ReadOnly Property StartedByMe() As Boolean
    Get
      Return _StartedByMe
    End Get
  End Property

  ''' <summary>
  ''' Only &amp;H80010109 returns True. &amp;H80010001 and &amp;H8001010A match empty cases and end
  ''' at Return False.
  ''' </summary>
  Friend Shared Function IsServerBusyError(ByVal errorCode As Integer) As Boolean
    Select Case errorCode
      Case &H80010001
      Case &H80010109
        Return True
      Case &H8001010A
        'The server threw an exception. (Exception from HRESULT: 0x8001010A (RPC_E_SERVERCALL_RETRYLATER))
        'when calling application quit
    End Select
    Return False

  End Function

  ''' <summary>
  ''' When the object is finalized, a Word instance started here and still cached is quit without
  ''' arguments, errors are ignored, and the shared cache is cleared.
  ''' </summary>
  Public Sub Finalize()
    MyBase.Finalize()
    If _StartedByMe AndAlso Not myApplication Is Nothing Then
      Try
        CType(myApplication, Microsoft.Office.Interop.Word._Application).Quit()
      Catch ex As Exception

      End Try
    End If
    myApplication = Nothing
  End Sub

End Class
