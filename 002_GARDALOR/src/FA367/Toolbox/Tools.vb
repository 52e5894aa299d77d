Imports System.IO
Imports System
Imports System.Reflection
Imports Microsoft.Scripting.Utils
Imports System.Runtime.InteropServices
Imports GARDALOR.FA367.Toolbox.Messaging
Imports System.Net
Imports System.Security.Cryptography

Namespace FA367.Toolbox
''' <summary>
''' All members are Shared, so the fields below act as process-wide settings. The application
''' assigns them through the properties, and the download and start logic reads them back through
''' getters that fall back to the constants.
''' </summary>
Public Class Tools

    ' Fallback-Defaults (werden von der jeweiligen Anwendung ueberschrieben)
    Private Const DefaultTeamviewerUrl As String = "https://downloads.example/teamviewer/"
    ''' <summary>
    ''' Used by TeamviewerExeName whenever no name has been assigned; it is also the file name
    ''' looked for in each search location.
    ''' </summary>
    Private Const DefaultTeamviewerExeName As String = "TeamViewerQS.exe"
    Public Const baseL As String = "https://lizenz.example/check.php?lic="

    ' Properties zum Setzen von Anwendungsspezifischen Werten
    Private Shared _teamviewerDownloadUrl As String = Nothing
    ''' <summary>
    ''' Nothing until the application assigns a value; the property getter then substitutes
    ''' DefaultTeamviewerExeName.
    ''' </summary>
    Private Shared _teamviewerExeName As String = Nothing
    ''' <summary>
    ''' Has no default. Nothing or empty disables hash verification entirely, because VerifyFileHash
    ''' returns True for an empty expected hash.
    ''' </summary>
    Private Shared _teamviewerSha256 As String = Nothing

    ''' <summary>
    ''' Appends one block per call to a per-day file in the user's temp folder: a separator, the
    ''' timestamp with HeaderText, the exception message and its inner-exception messages, then
    ''' log_text. Every error, including a failed write, is swallowed, so callers can log from
    ''' inside catch blocks without risking a second exception.
    ''' </summary>
    Public Shared Sub log_beltenix(ByVal log_text As String, Optional ByVal ex As Exception = Nothing, Optional HeaderText As String = "")
        Try

            Dim logMessage As String = ""

            logMessage += "==============================================================" & vbCrLf
            logMessage += Now & ": " & HeaderText & vbCrLf
            logMessage += "--------------------------------------------------------------" & vbCrLf
            If ex IsNot Nothing Then
                logMessage += "Exception: " & ex.Message & vbCrLf
                logMessage += "--------------------------------------------------------------" & vbCrLf

                Dim iex As Exception = ex.InnerException
                ' i counts the inner messages already written; leaving the loop once i exceeds 5
                ' caps the chain at six inner messages.
                Dim i As Integer = 0
                Do While iex IsNot Nothing
                    logMessage += iex.Message & vbCrLf
                    logMessage += "--------------------------------------------------------------" & vbCrLf
                    iex = iex.InnerException
                    i += 1
                    If i > 5 Then
                        Exit Do
                    End If
                Loop
            End If
            logMessage += log_text & vbCrLf
            logMessage += "--------------------------------------------------------------" & vbCrLf

            Dim TempPath As String = System.IO.Path.GetTempPath()
            ' The file name carries today's date, so each day starts a new file and later calls on
            ' the same day append to it (WriteAllText with append True).
            Dim log_Datei As String = "beltenix_exception_log_" & Format(Today, "yyyy-MM-dd") & ".log"
            Dim logFilePath As String = System.IO.Path.Combine(TempPath, log_Datei)
            My.Computer.FileSystem.WriteAllText(logFilePath, logMessage, True)
        Catch ex1 As Exception
            'Nothing to do ... nicht schimpfen
        End Try
    End Sub

    ''' <summary>
    ''' URL zum Herunterladen des TeamViewer QS. Wird von der Anwendung gesetzt.
    ''' </summary>
    Public Shared Property TeamviewerDownloadUrl As String
        Get
            ' Nothing and "" both fall back to the default, so assigning an empty string resets
            ' the URL.
            If String.IsNullOrEmpty(_teamviewerDownloadUrl) Then Return DefaultTeamviewerUrl
            Return _teamviewerDownloadUrl
        End Get
        Set(value As String)
            _teamviewerDownloadUrl = value
        End Set
    End Property

    ''' <summary>
    ''' Dateiname der TeamViewer QS EXE. Wird von der Anwendung gesetzt.
    ''' </summary>
    Public Shared Property TeamviewerExeName As String
        Get
            ' As with the URL, an empty or Nothing value reverts to the default executable name.
            If String.IsNullOrEmpty(_teamviewerExeName) Then Return DefaultTeamviewerExeName
            Return _teamviewerExeName
        End Get
        Set(value As String)
            _teamviewerExeName = value
        End Set
    End Property

    ''' <summary>
    ''' Erwarteter SHA-256-Hash der TeamViewer-Datei. Optional, wird von der Anwendung gesetzt.
    ''' Solange keine Checksumme hinterlegt ist, bleibt diese Property leer, wodurch die
    ''' Hash-Pruefung standardmaessig als bestanden gilt (Abwaertskompatibilitaet).
    ''' Ist ein Wert hinterlegt, wird jede Datei vor dem Ausfuehren gegen den Hash geprueft.
    ''' </summary>
    Public Shared Property TeamviewerSha256 As String
        Get
            ' Returned unchanged with no fallback; TeamviewerStarten tests it with IsNullOrEmpty
            ' before verifying anything.
            Return _teamviewerSha256
        End Get
        Set(value As String)
            _teamviewerSha256 = value
        End Set
    End Property

    ''' <summary>
    ''' Liefert den Speicherort fuer zentrale Downloads/Tools.
    ''' Unter LocalApplicationData wird ein ueberschreibbarer Ort genutzt (kein Admin noetig).
    ''' </summary>
    Public Shared Function GetToolsStoragePath() As String
        ' LocalApplicationData is per user and writable without elevation, so files can be stored
        ' here without admin rights.
        Dim basePath As String = Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData)
        Dim toolsPath As String = Path.Combine(basePath, "Musterfirma", "Forderungsaufstellung367", "Tools")
        If Not Directory.Exists(toolsPath) Then
            ' CreateDirectory also creates missing parent folders, so the first call builds the
            ' whole chain; later calls only return the path.
            Directory.CreateDirectory(toolsPath)
        End If
        Return toolsPath
    End Function

    ''' <summary>
    ''' Sucht die Tools (TeamViewer) in folgender Reihenfolge:
    ''' 1. Neben der eigenen EXE (Entwicklung/portabel)
    ''' 2. Im Tools-Speicherort unter LocalApplicationData
    ''' 3. Im Downloads-Ordner des Benutzers
    ''' </summary>
    Public Shared Function FindTeamViewerExe(ByVal exeName As String) As String
        ' 1) Portabler Modus / Entwicklung: neben der EXE
        Try
            ' Each location has its own Try, so an exception at one location moves on to the next
            ' instead of ending the search. The first existing file wins, and Nothing means no
            ' location had it.
            Dim appDir As String = Path.GetDirectoryName(Assembly.GetExecutingAssembly().Location)
            Dim localExe As String = Path.Combine(appDir, exeName)
            If File.Exists(localExe) Then Return localExe
        Catch
        End Try

        ' 2) Tools-Ordner unter LocalApplicationData
        Try
            Dim toolsPath As String = GetToolsStoragePath()
            Dim toolsExe As String = Path.Combine(toolsPath, exeName)
            If File.Exists(toolsExe) Then Return toolsExe
        Catch
        End Try

        ' 3) Downloads-Ordner des Benutzers
        Try
            ' Downloads is derived as a sibling of the Personal (Documents) folder:
            ' C:\Users\a\Documents gives C:\Users\a\Downloads.
            Dim downloadsPath As String = Path.Combine(Path.GetDirectoryName(Environment.GetFolderPath(Environment.SpecialFolder.Personal)), "Downloads")
            Dim downloadsExe As String = Path.Combine(downloadsPath, exeName)
            If File.Exists(downloadsExe) Then Return downloadsExe
        Catch
        End Try

        Return Nothing
    End Function

    ''' <summary>
    ''' Berechnet den SHA-256-Hash einer Datei und gibt ihn als Kleinbuchstabenstring zurueck.
    ''' </summary>
    Public Shared Function ComputeFileSha256(ByVal filePath As String) As String
        ' The explicit check raises FileNotFoundException with the path. TeamviewerStarten treats
        ' any exception from hashing a found file as a failed check.
        If Not File.Exists(filePath) Then
            Throw New FileNotFoundException("Datei nicht gefunden: " & filePath, filePath)
        End If
        Using sha256 As SHA256 = SHA256.Create()
            ' FileShare.Read lets other readers keep the file open while it is hashed. ComputeHash
            ' reads the stream in chunks rather than loading the whole file.
            Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read, FileShare.Read)
                Dim hash As Byte() = sha256.ComputeHash(stream)
                ' BitConverter yields "AB-CD-..."; removing the dashes and lowering the case gives
                ' 64 lowercase hex characters.
                Return BitConverter.ToString(hash).Replace("-", "").ToLower()
            End Using
        End Using
    End Function

    ''' <summary>
    ''' Prueft ob der Hash der angegebenen Datei dem erwarteten Hash entspricht.
    ''' </summary>
    Public Shared Function VerifyFileHash(ByVal filePath As String, ByVal expectedHash As String) As Boolean
        ' An empty expected hash passes without opening the file; this is how an unset
        ' TeamviewerSha256 switches the check off.
        If String.IsNullOrEmpty(expectedHash) Then Return True
        Dim actualHash As String = ComputeFileSha256(filePath)
        ' The comparison ignores case, so a value configured in uppercase hex still matches the
        ' lowercase result of ComputeFileSha256.
        Return String.Equals(actualHash, expectedHash.ToLower(), StringComparison.OrdinalIgnoreCase)
    End Function

    Public Shared Function strzero(ByVal Number As Integer, ByVal digits As Integer) As String
        ' Prefixes digits zeros and keeps the rightmost digits characters. strzero(7, 4) gives
        ' "0007"; a longer number loses its leading digits, so strzero(12345, 4) gives "2345".
        Return Right(Tools.Repeat("0", digits) & Number, digits)
    End Function
    Public Shared Function Repeat(ByVal str As String, ByVal numberOfTimes As Integer) As String
        ' A count of zero or less never enters the loop and returns "".
        Dim retVal As String = ""
        For i As Integer = 1 To numberOfTimes
            retVal &= str
        Next
        Return retVal
    End Function
    Public Shared Sub OpenExplorerInFolder(ByVal OpenPath As String)
        ' Failures to start Explorer are shown through ShowErrBox instead of reaching the caller.
        Try
            Dim StartInfo As New ProcessStartInfo("explorer.exe", OpenPath)
            Process.Start(StartInfo)
        Catch ex As Exception
            ShowErrBox("Fehler beim Starten des Explorers: ", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Sub OpenExplorerSearchFile(ByVal OpenPath As String)
        Try
            ' /select opens Explorer on the file's folder with the file highlighted. The path is
            ' wrapped in quotes so that spaces in it survive argument parsing.
            Dim StartInfo As New ProcessStartInfo("explorer.exe", "/n /e, /select,""" & OpenPath & """")
            Process.Start(StartInfo)
        Catch ex As Exception
            ShowErrBox("Fehler beim Starten des Explorers: ", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Sub OpenFile(ByVal filename As String)
        Try
            ' The file name is passed to Process.Start, which opens it with its associated
            ' application. Any failure is reported with the file name in the message.
            Dim StartInfo As New ProcessStartInfo(filename)
            Process.Start(StartInfo)
        Catch ex As Exception
            ShowErrBox("Fehler beim Öffnen der Datei '" & filename & "': ", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
        End Try
    End Sub

    Public Shared Function getNextFileName(ByVal DocFileName As String) As String
        ' Returns the name itself if no such file exists. Otherwise it inserts a four-digit
        ' counter before the extension until a free name is found: report.pdf, then
        ' report.0001.pdf, report.0002.pdf. The counter is always applied to the original name, so
        ' counters do not stack.
        Dim tempFileName As String = DocFileName
        Dim sExtension As String = Path.GetExtension(DocFileName)
        Dim i As Integer = 0
        Do While System.IO.File.Exists(tempFileName)
            i += 1
            tempFileName = Path.ChangeExtension(DocFileName, "." & strzero(i, 4) & sExtension)
        Loop
        Return tempFileName
    End Function

    ''' <summary>
    ''' Startet den TeamViewer. Suchreihenfolge: eigener Ordner -> Tools-Ordner -> Downloads.
    ''' Falls nicht vorhanden, wird er mit SHA-256-Pruefung heruntergeladen und zentral gespeichert.
    ''' </summary>
    Public Shared Sub TeamviewerStarten()
        ' Searches for the executable, verifies it against TeamviewerSha256 and starts it. If that
        ' fails, it asks the user, downloads through frmDownload, verifies the download, copies it
        ' into the tools folder and starts it. Declining the prompt or any dialog result other
        ' than OK or Abort ends without further action.
        Dim exeName As String = Tools.TeamviewerExeName

        ' Schritt 1: Nach existierender TeamViewer-Datei suchen (eigener Ordner, Tools-Ordner, Downloads)
        Dim foundExe As String = FindTeamViewerExe(exeName)

        ' Gefundene Datei gegen den hinterlegten Hash pruefen, wenn ein Hash hinterlegt ist
        If foundExe IsNot Nothing AndAlso Not String.IsNullOrEmpty(TeamviewerSha256) Then
            Try
                ' A hash mismatch or a read error discards the found file, so the user is offered
                ' a fresh download instead. If the rejected file sat in the tools folder, the
                ' later copy step overwrites it.
                If Not VerifyFileHash(foundExe, TeamviewerSha256) Then foundExe = Nothing
            Catch
                foundExe = Nothing
            End Try
        End If

        If foundExe IsNot Nothing Then
            ' Datei gefunden -> starten
            Try
                Process.Start(foundExe)
            Catch ex As Exception
                ShowError("TeamViewer konnte nicht gestartet werden!", "", ex, "")
            End Try
            ' Leaving here, even after a failed start, keeps the download prompt from appearing
            ' when a file was found.
            Exit Sub
        End If

        ' Schritt 2: Datei nicht gefunden -> Abfrage ob heruntergeladen werden soll
        If MsgBox("TeamViewer ist nicht vorhanden." & vbNewLine & "Soll der TeamViewer jetzt heruntergeladen werden?", MsgBoxStyle.OkCancel + MsgBoxStyle.Question, "Fernwartung") <> MsgBoxResult.Ok Then Exit Sub

        ' Dateidialog mit Fortschrittsbalken und Hash-Pruefung
        Try
            ' The form receives the URL and the target file name. After ShowDialog returns, its
            ' DownloadedFilename and ErrorMessage are read back.
            Dim oDownload As New frmDownload
            oDownload.DownloadURL = Tools.TeamviewerDownloadUrl
            oDownload.LocalFilename = exeName
            oDownload.TopMost = True

            ' OK means the download finished and Abort means it failed. Any other result matches
            ' no Case, and nothing further happens.
            Dim dlgResult As DialogResult = oDownload.ShowDialog()

            Select Case dlgResult
                Case DialogResult.OK
                    ' Download erfolgreich
                    If File.Exists(oDownload.DownloadedFilename) Then
                        ' SHA-256-Hash pruefen, wenn ein Hash hinterlegt ist
                        If Not String.IsNullOrEmpty(TeamviewerSha256) Then
                            If Not VerifyFileHash(oDownload.DownloadedFilename, TeamviewerSha256) Then
                                ' The mismatching file is deleted before the error is shown, so a
                                ' rejected download is not left behind to be started later. A
                                ' failed delete is ignored.
                                Try : File.Delete(oDownload.DownloadedFilename) : Catch : End Try
                                ShowError("Die heruntergeladene Datei ist beschaedigt oder wurde manipuliert." & vbNewLine &
                                          "Der Download wurde verworfen. Bitte kontaktieren Sie den Support.", "", Nothing, "")
                                Exit Sub
                            End If
                        End If

                        ' In zentralen Speicherort kopieren (LocalApplicationData)
                        Dim startFile As String = ""
                        Try
                            Dim storagePath As String = GetToolsStoragePath()
                            Dim storageExe As String = Path.Combine(storagePath, exeName)
                            ' Overwrite True replaces an older or rejected copy in the tools
                            ' folder. The downloaded file is deleted only after the copy
                            ' succeeded.
                            File.Copy(oDownload.DownloadedFilename, storageExe, True)
                            ' Download-Ordner aufraeumen
                            Try : File.Delete(oDownload.DownloadedFilename) : Catch : End Try
                            ' startFile is set to the stored copy only on success. If creating the
                            ' folder or copying throws, the Catch starts the downloaded file in
                            ' place instead.
                            startFile = storageExe
                        Catch
                            ' Kopieren fehlgeschlagen -> heruntergeladene Datei direkt starten
                            startFile = oDownload.DownloadedFilename
                        End Try

                        Try
                            Process.Start(startFile)
                        Catch ex As Exception
                            ShowError("TeamViewer konnte nicht gestartet werden!", "", ex, "")
                        End Try
                    End If

                Case DialogResult.Abort
                    ' Fehler beim Download anzeigen
                    Dim msg As String = "Der Download ist fehlgeschlagen."
                    ' The form's own error text is added only when it supplied one.
                    If Not String.IsNullOrEmpty(oDownload.ErrorMessage) Then
                        msg &= vbNewLine & oDownload.ErrorMessage
                    End If
                    msg &= vbNewLine & vbNewLine & "Soll die Download-Seite im Browser geoeffnet werden?"
                    ' Opening the download URL in the browser lets the user fetch the file
                    ' manually; errors from that are ignored.
                    If MsgBox(msg, MsgBoxStyle.YesNo + MsgBoxStyle.Question, "Fernwartung") = MsgBoxResult.Yes Then
                        Try
                            Process.Start(Tools.TeamviewerDownloadUrl)
                        Catch
                        End Try
                    End If

            End Select

        Catch ex As Exception
            ' Fallback: Wenn der Formular-Download fehlschlaegt, Browser oeffnen
            Try
                ' Any exception from creating or showing the download form ends up here, and the
                ' browser fallback is tried instead.
                Process.Start(Tools.TeamviewerDownloadUrl)
            Catch ex2 As Exception
                ShowError("Download konnte nicht gestartet werden!", "", ex2, "")
            End Try
        End Try
    End Sub

    Public Shared Function EndOfHalfyear(ByVal dt As Date) As Date
        ' Months 7 to 12 map to December 31 and months 1 to 6 to June 30 of the same year.
        ' DateSerial returns midnight, so the input's time of day is dropped.
        If dt.Month > 6 Then
            EndOfHalfyear = DateSerial(dt.Year, 12, 31)
        Else
            EndOfHalfyear = DateSerial(dt.Year, 6, 30)
        End If
        Return EndOfHalfyear
    End Function

    Public Shared Function EndOfQuarter(ByVal dt As Date) As Date
        ' Each group of three months maps to the last day of its quarter in the same year,
        ' returned at midnight.
        Select Case dt.Month
            Case 1, 2, 3
                EndOfQuarter = DateSerial(dt.Year, 3, 31)
            Case 4, 5, 6
                EndOfQuarter = DateSerial(dt.Year, 6, 30)
            Case 7, 8, 9
                EndOfQuarter = DateSerial(dt.Year, 9, 30)
            Case Else
                EndOfQuarter = DateSerial(dt.Year, 12, 31)
        End Select
        Return EndOfQuarter
    End Function
    Public Shared Function EndOfMonth(ByVal dt As Date) As Date
        ' DateSerial rolls month 13 over into January of the next year. For December this gives
        ' January 1, and one day back gives December 31; for February of a leap year the result is
        ' the 29th.
        Return DateSerial(dt.Year, dt.Month + 1, 1).AddDays(-1)
    End Function

    Public Shared Function IsEndOfMonth(ByVal dt As DateTime) As Boolean
        ' Both sides are reduced to their date part, so any time of day on the last day still
        ' returns True.
        Return dt.Date = EndOfMonth(dt).Date
    End Function

    Public Shared Function MaxDate(ByVal Dates As Date()) As Date
        ' Starts from a fixed early date. An empty array returns that value, and dates before it
        ' never replace it.
        Dim found As Date = CDate("01.01.1800")
        For Each curDate As Date In Dates
            If curDate > found Then found = curDate
        Next
        Return found
    End Function

    Public Shared Function IsValidEMail(ByVal mail As String) As Boolean
        If Not IsNothing(mail) Then
            Dim testmail As String = mail.Trim()
            If InStr(testmail, "@") < 2 Then Return False
            If CountCharacter(mail, "@") <> 1 Then Return False
            ' Reversing the string makes InStr find the last dot. A position of 3 or more in the
            ' reversed text means at least two characters follow that dot.
            If InStr(StrReverse(testmail), ".") < 3 Then Return False
            Return True
        End If
        Return False
    End Function

    Public Shared Function CountCharacter(ByVal value As String, ByVal ch As Char) As Integer
        Dim cnt As Integer = 0
        ' Len of Nothing is 0, so Nothing yields a count of 0 instead of an exception.
        For i As Integer = 1 To Len(value)
            If Mid(value, i, 1) = ch Then cnt += 1
        Next i
        Return cnt
    End Function

    ''' <summary>
    ''' Erzeugt einen gueltigen Dateinamen: ungueltige Zeichen, Leerzeichen, Anfuehrungszeichen
    ''' und Zeilenumbrueche werden durch '_' ersetzt, mehrfache '_' werden zusammengefasst.
    ''' </summary>
    Public Shared Function ValidFileName(ByVal psFileName As String) As String
        Dim i As Integer
        Dim lnThisPos As Integer
        Dim lsValue As String
        Dim lsSearchIn As String
        Dim lsReplaceChar As String
        ' The characters replaced are @ / : * ? < > | comma, space, double quote, CR and LF. The
        ' backslash is not in the set, so directory separators are kept.
        lsSearchIn = "@/:*?<>|, """ & vbCrLf
        lsReplaceChar = "_"
        ValidFileName = psFileName
        For i = 1 To Len(lsSearchIn)
            lsValue = Mid(lsSearchIn, i, 1)
            ' The first search runs on psFileName, the later ones on ValidFileName. Because each
            ' replacement swaps one character for one, positions agree between the two strings.
            lnThisPos = InStr(psFileName, lsValue)
            Do While lnThisPos > 0
                ValidFileName = Left(ValidFileName, lnThisPos - 1) &
                    lsReplaceChar & Mid(ValidFileName, lnThisPos + 1, Len(ValidFileName))
                lnThisPos = InStr(ValidFileName, lsValue)
            Loop
        Next i
        ' Each Replace pass roughly halves a run of underscores, rounding up. Three passes reduce
        ' a run of up to eight to a single one (8 → 4 → 2 → 1), while a run of nine still leaves
        ' "__".
        ValidFileName = Replace(ValidFileName, "__", "_")
        ValidFileName = Replace(ValidFileName, "__", "_")
        ValidFileName = Replace(ValidFileName, "__", "_")

    End Function

    Public Shared Function OfficeVersion(ByVal Basekey As String) As String
        ' This literal is the not-found result, and DefaultMailClient compares against it.
        Dim strValue As String = "not installed"   ' returns the version number
        Dim KeyHandle As Microsoft.Win32.RegistryKey = Nothing

        KeyHandle = Microsoft.Win32.Registry.ClassesRoot.OpenSubKey(Basekey, False)
        If Not KeyHandle Is Nothing Then
            Dim RawValue As String = CStr(KeyHandle.GetValue(String.Empty))
            ' Keeps the text after the last dot of the CurVer default value, so "X.Application.16"
            ' gives "16". A value without a dot makes LastIndexOf return -1, and the whole string
            ' is returned.
            strValue = RawValue.Substring(RawValue.LastIndexOf(".") + 1)
        End If
        Return strValue
    End Function
    Public Shared Function WordVersion() As String
        Return OfficeVersion("\Word.Application\CurVer")
    End Function
    Public Shared Function OutlookVersion() As String
        Return OfficeVersion("\Outlook.Application\CurVer")
    End Function
    Public Shared Function ExcelVersion() As String
        Return OfficeVersion("\Excel.Application\CurVer")
    End Function

    Public Shared Function DefaultMailClient() As String
        Dim mailClient As String = ""
        Dim outlookVer As String
        Try
            ' Checks the machine-wide Clients\Mail default value first, then the current user's
            ' mailto UserChoice ProgId. Registry errors are swallowed and treated as not found.
            Dim mailKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey("SOFTWARE\Clients\Mail")
            If mailKey IsNot Nothing Then
                mailClient = CStr(mailKey.GetValue("", ""))
            End If
        Catch
        End Try
        If mailClient = "" Then
            Try
                Dim userChoiceKey As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\Shell\Associations\UrlAssociations\mailto\UserChoice")
                If userChoiceKey IsNot Nothing Then
                    mailClient = CStr(userChoiceKey.GetValue("ProgId", ""))
                End If
            Catch
            End Try
        End If
        If mailClient = "" Then
            Return "(nicht erkannt)"
        Else
            ' The version from OutlookVersion is appended to whichever client name was found,
            ' whenever that CurVer key exists.
            outlookVer = OutlookVersion()
            If outlookVer <> "not installed" Then
                mailClient = mailClient & " " & outlookVer
            End If
            Return mailClient
        End If
    End Function

    Public Shared Function ExtractSFX(ByVal SfxExePath As String, ByVal version As Version, Optional ByVal DestinationPath As String = "") As String
        Dim sfxExeName As String = Path.GetFileNameWithoutExtension(SfxExePath)
        Dim sfxExeDir As String = Path.GetDirectoryName(SfxExePath)
        Dim sfxExeVersion As String = version.ToString
        If DestinationPath = "" Then
            DestinationPath = Path.Combine(sfxExeDir, CStr(String.Concat(sfxExeName, "_", sfxExeVersion))) & "\"
        End If

        ' Extraction runs only when the target folder does not exist. The archive is started
        ' minimized without focus, and the code waits at most 20000 ms. The Shell result is
        ' ignored, so the path is returned even if the wait timed out.
        If Not Directory.Exists(DestinationPath) Then
            'run process to extract sfx
            '7zG x.exe -s [Dateien] -d[Ausgabeverzeichnis] 
            '[Dateien] sind die Dateien, die ignoriert werden sollen. In der Regel “Setup.exe” 
            'Ausgabeverzeichnis ist das Verzeichnis in dem die Kopierten Daten landen sollen. Bitte dabei den Backslash weg lassen.
            Shell("""" & SfxExePath & """" & " -s -d""" & DestinationPath.TrimEnd("\"c) & """", AppWinStyle.MinimizedNoFocus, True, 20000)
        Else
            Try
                ' Directory.Delete without recursion removes only an empty folder. A non-empty
                ' folder throws, the exception is swallowed, and its contents stay in place.
                Directory.Delete(DestinationPath)
            Catch ex As Exception
            End Try
        End If
        Return DestinationPath
    End Function

    ' keeps only characters in Text if they are listed in validCharacters
    Public Shared Function CharOnly(ByVal text As String, ByVal validCharacters As String) As String
        ' Nothing yields "" instead of throwing.
        If IsNothing(text) Then
            CharOnly = ""
            Exit Function
        End If
        Dim tempVal As String = ""
        ' Character order is preserved: CharOnly("12-34 a", "0123456789") gives "1234".
        For Each inChar As Char In text
            If validCharacters.Contains(inChar) Then
                tempVal &= inChar
            End If
        Next inChar
        Return tempVal
    End Function

    ' same as Val(string), but accepts comma as decimal separator ","
    Public Shared Function XVal(ByVal psValue As String) As Double
        Dim lsValueIn As String = psValue
        Dim lnPos As Integer
        ' When both separators appear, whichever comes first is treated as the thousands separator
        ' and removed. "1.234,56" becomes "1234,56" and "1,234.56" becomes "1234.56". With a dot
        ' but no comma, the comma removal changes nothing.
        If InStr(lsValueIn, ".") > 0 Then
            If InStr(lsValueIn, ".") < InStr(lsValueIn, ",") Then
                lsValueIn = Replace(lsValueIn, ".", "", , , CompareMethod.Binary)
            Else
                lsValueIn = Replace(lsValueIn, ",", "", , , CompareMethod.Binary)
            End If
        End If
        ' The first remaining comma becomes a dot, because Val only accepts "." as the decimal
        ' point: "12,5" gives 12.5. Val stops at the first invalid character and returns the value
        ' of the prefix before it.
        lnPos = InStr(lsValueIn, ",")
        If lnPos > 0 Then
            lsValueIn = Left(lsValueIn, lnPos - 1) & "." & Mid(lsValueIn, lnPos + 1)
        End If
        XVal = Val(lsValueIn)
    End Function

    Public Shared Function GetBuildDate() As Date
        Try
            ' The entry assembly's last write time is used as the build date. If that fails, for
            ' example because there is no entry assembly, a fixed constant date is returned.
            Dim AppPath As String = System.Reflection.Assembly.GetEntryAssembly().Location
            If System.IO.File.Exists(AppPath) Then
                ' We can sometimes get the build date from the 
                ' Last Write Time property of the Main Assembly.
                Return System.IO.File.GetLastWriteTime(AppPath)
            End If
        Catch ex As Exception
        End Try

        ' Dummy because BuildDate can't be retrieved
        Return New DateTime(2024, 1, 1)
    End Function

    Public Shared Sub Test()
        ' Sends a GET to the license endpoint with the application version and a fixed suffix,
        ' using a 1000 ms timeout, and ignores the answer. If the request failed, response stays
        ' Nothing and the second Try swallows the resulting exception; otherwise closing the
        ' stream releases the connection.
        Dim response As HttpWebResponse = Nothing
        Dim nachr As String = "_UpdateCheck__EXC__OK__STACK__None)"
        Try
            Dim request As HttpWebRequest = WebRequest.Create("https://lizenz.example/check.php?lic=LICENSE_ID_PLACEHOLDER&ver=" & My.Application.Info.Version.ToString & nachr)
            request.Timeout = 1000
            response = request.GetResponse()
        Catch ex As Exception
        End Try
        Try
            response.GetResponseStream.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Sub Test2(Optional ByVal Zusatz As String = "")
        Dim response As HttpWebResponse = Nothing
        Dim url As String = ""
        Try
            If Zusatz = "" Then
                ' The version string is sanitized the same way in both branches; only the Zusatz
                ' branch appends extra text.
                url = "https://lizenz.example/check.php?lic=LICENSE_ID_PLACEHOLDER&ver=" & My.Application.Info.Version.ToString
            ElseIf Zusatz <> "" Then
                ' CRLF pairs are replaced before lone CR, so a line break becomes "_" and only a
                ' stray CR becomes ".". A lone LF is left unchanged.
                Dim strZusatz As String = Replace(Zusatz, vbNewLine, "_")
                strZusatz = Replace(strZusatz, vbCr, ".")
                strZusatz = Replace(strZusatz, "/", "#")
                strZusatz = Replace(strZusatz, " ", "_")
                url = "https://lizenz.example/check.php?lic=LICENSE_ID_PLACEHOLDER&ver=" & My.Application.Info.Version.ToString & "_" & strZusatz & "__EXEC__"
            End If

            Dim request As HttpWebRequest = WebRequest.Create(url)
            ' With a 500 ms timeout a slow server simply produces a swallowed exception; the
            ' caller never sees a result.
            request.Timeout = 500
            response = request.GetResponse()
        Catch ex As Exception
        End Try
        Try
            response.GetResponseStream.Close()
        Catch ex As Exception
        End Try
    End Sub

    Public Shared Function GetProgramPath() As String
        Dim asm As Reflection.Assembly = Reflection.Assembly.GetExecutingAssembly()
        Dim codeBasePath As String = asm.CodeBase
        ' CodeBase is a file URI. UriBuilder.Path keeps the escaping, so unescaping turns %20 back
        ' into spaces before the directory is taken.
        Dim builder As New UriBuilder(codeBasePath)
        Return IO.Path.GetDirectoryName(Uri.UnescapeDataString(builder.Path))
    End Function

    Public Shared Function CouldBeVariableName(ByVal Name As String) As Boolean
        ' True when the name is non-empty, starts with a letter a–z in either case, and contains
        ' only lowercase letters, umlauts, ß, digits and underscore after lowering. "Betrag_1"
        ' passes; "1Betrag" and "a-b" fail.
        If Len(Name) > 0 AndAlso InStr("abcdefghijklmnopqrstuvwxyz", Left(Name, 1).ToLower) > 0 AndAlso
           CharOnly(Name.ToLower, "abcdefghijklmnopqrstuvwxyzöäüß1234567890_") = Name.ToLower Then
            Return True
        End If
        Return False
    End Function
    Public Shared Function GetSystemArchitecture() As String
        Dim architecture As String = "64"
        Dim key As Microsoft.Win32.RegistryKey =
        Microsoft.Win32.Registry.LocalMachine.OpenSubKey("Hardware\Description\System\CentralProcessor\0")
        ' An Identifier on CPU 0 containing "x86" gives "32"; any other identifier gives "64".
        If (key.GetValue("Identifier").ToString().Contains("x86")) Then
            architecture = "32"
        End If
        Return architecture
    End Function
    Public Shared Function InstallationSourceFolder(Optional ByVal filename As String = "") As String
        ' hier wird evtl. ein "\" vorangestellt - das duerfen wir nicht weiter verwenden
        If Left(filename, 1) = "\" Then filename = Mid(filename, 2)
        Return Path.Combine(ProgramDataPath(), My.Application.Info.ProductName, filename)
    End Function

    ' returns True if Folder DirName is a valid Folder. Does NOT look into sub Folders!
    Public Shared Function DirExists(ByVal DirName As String) As Boolean ' tested
        ' With On Error Resume Next, any error leaves the function returning its default, False.
        On Error Resume Next
        Return My.Computer.FileSystem.DirectoryExists(DirName)
    End Function
    Public Enum StichwortTabelle
        StichwortAdr = 0
        StichwortAp = 1
    End Enum

    Public Enum OKButtonText
        Auswertung
        Hinzufügen
    End Enum

    Public Shared Sub HilfeAnzeigen()
        ' The file is looked for in ProgramDataPath, so in a run where RunInVisualStudio is True
        ' it is expected under the Program Files (x86) company and product folder.
        Dim strFenvodorVertrag As String = Path.Combine(ProgramDataPath(), "fenvodorVertrag.pdf")
        If Not File.Exists(strFenvodorVertrag) Then
            ShowMsgBox("Das System kann die Datei '" & strFenvodorVertrag & "' nicht finden. Bitte überprüfen Sie Ihre Installation oder wenden Sie sich an Beispielvertrieb!" & vbNewLine & _
                        "Sie erreichen uns telefonisch unter +49 (30) 1234 5678 oder per EMail an info@beispielvertrieb.example", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Exit Sub
        End If
        Try
            ' If no application can open the PDF, the user is told so and a download page is
            ' opened in the browser.
            Process.Start(strFenvodorVertrag)
        Catch ex As Exception
            ShowMsgBox("Die Hilfe-Datei konnte nicht geöffnet werden! Bitte installieren Sie eine Anwendung zum Öffnen von PDF-Dateien, z.B. den kostenlosen Foxit Reader!", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Process.Start("http://www.foxitsoftware.com/german/downloads/")
        End Try
    End Sub

    Public Shared Function RunInVisualStudio() As Boolean
        Dim asmPath As String = IO.Path.GetDirectoryName(Application.ExecutablePath)
        ' True when the executable folder is on P:\ (drive letter in any case). Also True when it
        ' is on F:\ (uppercase as written) and the lowered path contains \source\solution\ or
        ' \source.solution, plus \bin, plus \debug or \release. "F:\Source\Solution\App\bin\Debug"
        ' passes; the same path on D:\ does not.
        If Left(asmPath, 3).ToUpper = "P:\" OrElse (Left(asmPath, 3) = "F:\" AndAlso (asmPath.ToLower.Contains("\source\solution\") OrElse asmPath.ToLower.Contains("\source.solution")) AndAlso asmPath.ToLower.Contains("\bin") AndAlso (asmPath.ToLower.Contains("\debug") OrElse asmPath.ToLower.Contains("\release"))) Then
            Return True
        Else
            Return False
        End If
    End Function

    ' liefert den Pfad, wo die Daten sein sollen und sein dürfen. Im Normalfall also: "C:\Program Data\GARDALOR\Forderungsaufstellung367"
    Public Shared Function ProgramDataPath() As String
        ' This Program Files (x86)\company\product path is returned only when RunInVisualStudio is
        ' True. Otherwise the result is the folder of the assembly that contains Tools.
        Dim ProgDataPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86),
                                                   My.Application.Info.CompanyName, My.Application.Info.ProductName)
        Dim sDirPath As String = My.Application.Info.DirectoryPath  ' = "C:\Program Files (x86)\GARDALOR\Forderungsaufstellung367"
        Dim AsmPath As String = IO.Path.GetDirectoryName(System.Reflection.Assembly.GetAssembly(GetType(Tools)).Location)
        Dim AppPath As String = IO.Path.GetDirectoryName(Application.ExecutablePath)

        If RunInVisualStudio() Then
            Return ProgDataPath
        Else
            Return AsmPath
        End If
    End Function

    ' liefert den Pfad, wo die Daten sein sollen und sein dürfen. Im Normalfall also: "C:\Program Data\GARDALOR\Forderungsaufstellung367"
    Public Shared Function ProgramDocumentPath() As String
        ' Built from the CommonDocuments folder plus the company and product names from the
        ' assembly information.
        Dim ProgDocPath As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments),
                                                   My.Application.Info.CompanyName, My.Application.Info.ProductName)
        ' GetFolderPath returns "" when the folder is unavailable, which leaves a relative
        ' "company\product" path. Prefixing C:\ makes it absolute.
        If Not ProgDocPath.Contains(":\") Then
            ' if we leave the path in ProgDataPath as is, the default would be "C:\user\public\public documents\GARDALOR\Forderungsaufstellung367
            ' does Windows really use the base path from the 2nd SpecialFolder for the common documents? Or is it always the c:\ drive
            ' as configured in the registry?
            ProgDocPath = Path.Combine("C:\", ProgDocPath)
        End If
        Return ProgDocPath
    End Function


    ''' <summary>
    ''' Spells the integer part of the amount in lowercase German without spaces. Fix drops
    ''' fractions, negatives get a "minus" prefix, and 0 gives "null". The digits are padded to 12
    ''' and split into billions, millions, thousands and units.
    ''' </summary>
    Public Shared Function BetragInWorten(ByVal Betrag As Double) As String
        Dim StrWork(3) As String
        Dim StrWork2(3) As String
        Dim Result(4) As String
        Dim strBetrag As String
        Dim Gruppe As String
        Dim i As Integer
        If Betrag = 0 Then
            BetragInWorten = "null"
            Return BetragInWorten
        End If

        StrWork(1) = "einemilliarde"
        StrWork2(1) = "milliarden"
        StrWork(2) = "einemillion"
        StrWork2(2) = "millionen"
        StrWork(3) = "eintausend"
        StrWork2(3) = "tausend"

        ' Str puts a leading space before non-negative numbers; LTrim removes it before padding,
        ' so 1234 becomes "000000001234".
        strBetrag = LTrim(Str(Fix(Math.Abs(Betrag))))
        strBetrag = Repeat("0", 12 - Len(strBetrag)) & strBetrag

        For i = 1 To 4
            Gruppe = Mid(strBetrag, (i - 1) * 3 + 1, 3)
            If Gruppe <> "000" Then
                If i <> 4 Then
                    ' A single 1 in a higher group uses the fixed singular form, such as
                    ' "eintausend". Other groups get GetGruppe plus the plural: "002" in the
                    ' millions gives "zweimillionen". 1234 gives
                    ' "eintausendzweihundertvierunddreißig".
                    If Gruppe = "001" Then
                        Result(i) = StrWork(i)
                    Else
                        Result(i) = GetGruppe(Gruppe) & StrWork2(i)
                    End If
                Else
                    Result(i) = GetGruppe(Gruppe)   'Einer
                End If
            End If
        Next i
        ' Groups of "000" leave their Result entry as Nothing, which concatenates as "".
        BetragInWorten = If(Betrag < 0, "minus", "") & Result(1) & Result(2) & Result(3) & Result(4)
        Return BetragInWorten
    End Function

    ' "ThisIsACamelCaseText" -> "This Is A Camel Case Text"
    Public Shared Function SeperateCamelCase(ByVal Text As String) As String
        Dim ResultString As String = ""
        Dim n As Integer = 0
        For Each ch As Char In Text
            ' A space is inserted before every uppercase A–Z, Ä, Ö or Ü except the first
            ' character, so consecutive capitals are split too: "ABC" gives "A B C".
            If n > 0 Then
                Select Case ch
                    Case "A"c To "Z"c, "Ä"c, "Ö"c, "Ü"c
                        ResultString &= " "
                End Select
            End If
            n += 1
            ResultString &= ch
        Next
        Return ResultString
    End Function

    ''' <summary>
    ''' Spells a three-digit group in German order: hundreds, then either a teen word or units
    ''' joined to tens with "und". "234" gives "zweihundertvierunddreißig", "021" gives
    ''' "einundzwanzig", and "101" gives "einhunderteins".
    ''' </summary>
    Private Shared Function GetGruppe(ByVal Gruppe As String) As String
        Dim strHun As String = ""
        Dim strSD As String = ""
        Dim strEin As String = ""
        If Val(Mid(Gruppe, 1, 1)) > 0 Then
            If Mid(Gruppe, 1, 1) = "1" Then
                strHun = "einhundert"
            Else
                ' Choose is 1-based, so digit+1 selects the word: digit 2 gives index 3, "zwei".
                strHun =
                    Choose(Val(Mid(Gruppe, 1, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben", "acht", "neun") &
                    "hundert"
            End If
        End If
        If Val(Right(Gruppe, 2)) >= 10 And Val(Right(Gruppe, 2)) < 20 Then
            ' The last two digits 10 to 19 get a single word at index value−9: 13 gives index 4,
            ' "dreizehn".
            strSD = Choose(Val(Right(Gruppe, 2)) - 9, "zehn", "elf", "zwölf", "dreizehn", "vierzehn", "fünfzehn", "sechzehn",
                           "siebzehn", "achtzehn", "neunzehn")
        Else
            If Val(Mid(Gruppe, 2, 1)) > 1 Then
                ' Tens digits 2 to 9 use index digit−1: 3 gives index 2, "dreißig". A tens digit
                ' of 0 or 1 leaves strSD empty here.
                strSD =
                    Choose(Val(Mid(Gruppe, 2, 1)) - 1, "zwanzig", "dreißig", "vierzig", "fünfzig", "sechzig", "siebzig",
                           "achtzig", "neunzig")
            End If
            If Val(Mid(Gruppe, 3, 1)) > 0 Then
                If strSD = "" Then
                    strEin =
                        Choose(Val(Mid(Gruppe, 3, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben",
                               "acht", "neun")
                Else
                    If Mid(Gruppe, 3, 1) = "1" Then
                        ' When tens are present, a unit digit of 1 becomes "einund" rather than
                        ' "einsund".
                        strEin = "einund"
                    Else
                        strEin =
                            Choose(Val(Mid(Gruppe, 3, 1)) + 1, "null", "eins", "zwei", "drei", "vier", "fünf", "sechs", "sieben",
                                   "acht", "neun") & "und"
                    End If
                End If
            End If
        End If
        ' Units are placed before tens, matching German number order.
        GetGruppe = strHun & strEin & strSD
        Return strHun & strEin & strSD
    End Function

    Private Class SymbolicLinker
        ''' <summary>
        ''' SetLastError True makes the API's error code available to Marshal.GetLastWin32Error
        ''' after a failed call.
        ''' </summary>
        <DllImport("kernel32.dll", EntryPoint:="CreateSymbolicLink", SetLastError:=True)>
        Public Shared Function CreateSymbolicLink(ByVal lpSymlinkFileName As String, ByVal lpTargetFileName As String, ByVal dwFlags As SymbolicLink) As Boolean
        End Function

        ''' <summary>
        ''' The flag passed to the API: 0 requests a file link and 1 a directory link.
        ''' </summary>
        Public Enum SymbolicLink
            File = 0
            Directory = 1
        End Enum
    End Class

    Public Shared Function CreateNewSymbolicLink(ByVal linkName As String, ByVal targetName As String) As Boolean
        ' On failure, the Win32 error code is written to the console and False is returned;
        ' success returns True.
        If Not SymbolicLinker.CreateSymbolicLink(linkName, targetName, SymbolicLinker.SymbolicLink.File) Then
            Console.WriteLine(Marshal.GetLastWin32Error())
            Return False
        End If
        Return True
    End Function

End Class
End Namespace
