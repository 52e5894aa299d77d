Imports System.IO
Imports System.Text
Imports GARDALOR.FA367.Toolbox
Imports System.Text.RegularExpressions
Imports Ude
Imports Newtonsoft.Json

''' <summary>
''' Handles loading, validating, and processing of bank statement import files
''' according to specific bank definitions.
''' </summary>
Public Class ImportPaymentController
    Private Shared _definitions As New List(Of ImportPaymentDefinition)
    Private Shared _fileDefinitionMap As New Dictionary(Of String, ImportPaymentDefinition)
    Private Shared _currentMatchFile As ImportPaymentMatchFile = Nothing

    ''' <summary>
    ''' Returns the live list itself, so callers' changes affect the loaded definitions.
    ''' </summary>
    Friend Shared ReadOnly Property Definitions() As List(Of ImportPaymentDefinition)
        Get
            Return _definitions
        End Get
    End Property


    ''' <summary>
    ''' Loads all payment import definitions from JSON files in the configured directory.
    ''' </summary>
    Public Shared Sub LoadDefinitions()
        _definitions.Clear()
        Dim definitionsDir As String = My.Application.ImportDefinitionsFolder
        ' Sicherstellen, dass das Verzeichnis existiert
        If Not Directory.Exists(definitionsDir) Then Directory.CreateDirectory(definitionsDir)
        For Each jsonFile In Directory.GetFiles(definitionsDir, "*.json")
            Try
                ' A definition file that fails to load is skipped silently, and the rest still
                ' load.
                Dim definition = ImportPaymentDefinition.Load(jsonFile)
                _definitions.Add(definition)
            Catch ex As Exception
                ' Fehlerbehandlung: Datei kann nicht geladen werden.
            End Try
        Next
    End Sub


    Private Shared _importFiles As New List(Of String)
    ''' <summary>
    ''' Loads the export files of all definitions into the import file list and maps each file to its definition
    ''' </summary>
    Public Shared Sub LoadAllExportFiles()
        ' Both collections are rebuilt from scratch. A path that matches two definitions is added
        ' to the list twice, and the map keeps the definition processed last.
        _importFiles.Clear()
        _fileDefinitionMap.Clear()
        For Each definition In _definitions
            LoadExportFiles(definition)
        Next
    End Sub

    ''' <summary>
    ''' Loads all matching export files not older than the last import file date of the definition
    ''' </summary>
    Public Shared Sub LoadExportFiles(definition As ImportPaymentDefinition)
        ' A missing or unset directory yields no files and no error.
        If String.IsNullOrEmpty(definition.ExportDirectory) OrElse Not Directory.Exists(definition.ExportDirectory) Then
            Exit Sub
        End If
        ' Alle Dateien im Verzeichnis durchlaufen, die dem Muster entsprechen
        Try
            For Each filePath In Directory.GetFiles(definition.ExportDirectory, definition.FileSpec)
                Dim fileDate = File.GetLastWriteTime(filePath).Date

                ' Prüfen, ob die Datei das Datum der letzten Transaktion enthält oder neuer ist
                If definition.LastImportFileDate IsNot Nothing Then
                    ' Only the date parts are compared, so a file written on the same day as the
                    ' last import is still picked up.
                    If fileDate < definition.LastImportFileDate.Value.Date Then
                        Continue For
                    End If
                End If
                _importFiles.Add(filePath)
                _fileDefinitionMap(filePath) = definition ' Merken, welche Definition zu dieser Datei gehört
            Next

        Catch ex As Exception
            ' Fehlerbehandlung: Verzeichnis kann nicht gelesen werden.
        End Try

    End Sub


    ''' <summary>
    ''' Loads all matching export files
    ''' </summary>
    Public Shared Function GetImportFiles(definition As ImportPaymentDefinition) As List(Of String)
        ' Unlike LoadExportFiles, this applies no date filter and leaves the shared file list and
        ' map untouched.
        Dim res As New List(Of String)
        If String.IsNullOrEmpty(definition.ExportDirectory) OrElse Not Directory.Exists(definition.ExportDirectory) Then
            Return res
        End If
        ' Alle Dateien im Verzeichnis durchlaufen, die dem Muster entsprechen
        Try
            For Each filePath In Directory.GetFiles(definition.ExportDirectory,
                                                    definition.FileSpec)
                res.Add(filePath)
            Next
        Catch ex As Exception
            ' Fehlerbehandlung: Verzeichnis kann nicht gelesen werden.
        End Try
        Return res
    End Function

    ''' <summary>
    ''' Moves a file into the import folder and prepares it for import
    ''' </summary>
    ''' <param name="MoveImportFile">if false the file is prepared where it is</param>
    Public Shared Function FetchImport(filename As String, definition As ImportPaymentDefinition, MoveImportFile As Boolean) As String
        ' Stays the original path when the file is not moved.
        Dim Res As String = filename
        If MoveImportFile Then
            Try
                ' Zielverzeichnis aus den Einstellungen übernehmen und ggf. anlegen
                Dim Dir As String = My.Application.ImportInFolder
                If Not Directory.Exists(Dir) Then
                    Directory.CreateDirectory(Dir)
                End If
                Res = Path.Combine(Dir, Path.GetFileName(filename))
                File.Move(filename, Res)
            Catch ex As Exception
                Messaging.ShowErrBox($"Fehler beim Verschieben der Datei {filename} nach {Res}", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
                Res = filename
            End Try
        End If
        PrepareImport(Res, definition)
        Return Res
    End Function

    ''' <summary>
    ''' Processes and matches the imported file against the provided import definition,
    ''' identifying relevant entries and formatting them for subsequent processing.
    ''' Results saved in import-file.scores.json (to remember scores even though entry has been changed by user)
    ''' </summary>
    ''' <param name="filename">The path to the file to be processed for import.</param>
    ''' <param name="definition">The payment import definition specifying formats and rules for file processing.</param>
    Public Shared Sub PrepareImport(filename As String, definition As ImportPaymentDefinition)
        ' Register filename in map if not already present
        If Not _fileDefinitionMap.ContainsKey(filename) Then
            ' An existing mapping is kept, so the definition found by LoadExportFiles wins over
            ' the one passed in here.
            _fileDefinitionMap(filename) = definition
        End If

        ' Ziel-Verzeichnis 'Import' aus den Einstellungen holen und ggf. anlegen
        Dim importProcessFolder As String = My.Application.ImportProcessFolder
        If Not Directory.Exists(importProcessFolder) Then Directory.CreateDirectory(importProcessFolder)

        Dim importPrepareFilename As String = Path.Combine(importProcessFolder, $"import-{Path.GetFileName(filename)}")

        ' Scores metadata file
        Dim scoresPath As String = Path.ChangeExtension(importPrepareFilename, "scores.json")

        Dim filteredLines As New List(Of String)
        Dim lastFilteredDate As Date? = Nothing
        ' lines
        Using reader As New StreamReader(filename, definition.EncodingObject)
            Dim lineNumber As Integer = 0

            While Not reader.EndOfStream
                Dim Line As String = reader.ReadLine()
                lineNumber += 1
                If lineNumber <= definition.CsvStartLine Then Continue While
                Dim columns() As String = Line.Split(New String() {definition.CsvDelimiter}, StringSplitOptions.None)

                Dim transactionDate As Date
                ' Rows whose date column does not parse are skipped, which also drops summary or
                ' trailer lines.
                If Not Date.TryParse(definition.GetColumnValue(columns, definition.ColumnDatum), transactionDate) Then
                    Continue While
                End If

                ' Entnommene Transaktionsdetails
                Dim empfaengerAuftraggeber As String = QuoteValue(definition.GetColumnValue(columns, definition.ColumnAuftraggeber), True)
                Dim verwendungszweck As String = QuoteValue(definition.GetColumnValue(columns, definition.ColumnVerwendungszweck), True)
                Dim iban As String = QuoteValue(definition.GetColumnValue(columns, definition.ColumnIBAN), True)
                Dim betrag As String = RemoveOuterQuotes(definition.GetColumnValue(columns, definition.ColumnBetrag))
                Dim betragForCsv As String = QuoteValue(definition.GetColumnValue(columns, definition.ColumnBetrag), True)

                ' Skip entries with no amount
                If String.IsNullOrEmpty(betrag) OrElse betrag.Trim().StartsWith("-") OrElse betrag.Trim() = "" Then
                    Continue While
                End If

                ' Skip entries <= 0
                Dim betragvalue As Double = 0
                ' Parsed with the current culture. If parsing fails, betragvalue stays 0 and the
                ' row is dropped like a non-positive amount.
                Double.TryParse(betrag, betragvalue)
                If betragvalue <= 0 Then
                    Continue While
                End If

                ' Empty columns for AutoImport, find files and scores
                Dim Empty = QuoteValue("", True)
                Dim emptyScore = QuoteValue("", True)

                ' CSV-Zeile erstellen
                Dim csvLine As String = $"{QuoteValue(transactionDate.ToString("yyyy-MM-dd"), True)};{empfaengerAuftraggeber};{verwendungszweck};{iban};{betrag};{Empty};{Empty};{emptyScore};{Empty};{emptyScore}"

                filteredLines.Add(csvLine)

                ' Remember the latest transaction date
                If lastFilteredDate Is Nothing OrElse transactionDate > lastFilteredDate Then
                    lastFilteredDate = transactionDate
                End If

            End While
        End Using

        ' Output is always oldest first, so a newest-first source is reversed.
        If definition.CsvSortedDescending Then filteredLines.Reverse()
        If File.Exists(importPrepareFilename) Then
            Dim outFilePath As String = importPrepareFilename
            Dim fileVersion As Integer = 1
            Dim fileNameBase As String = Path.GetFileNameWithoutExtension(importPrepareFilename)
            Dim fileNameExt As String = Path.GetExtension(importPrepareFilename)
            ' Up to three attempts with 3 s pauses, at most 6 s of waiting. The filter on the
            ' Catch lets the IOException from the last attempt propagate unchanged.
            Dim maxRetries As Integer = 3   ' postpone IOException (sharing violation) for e.g MSExcel
            Dim retryCount As Integer = 0
            Dim success As Boolean = False
            While retryCount < maxRetries AndAlso Not success
                Try
                    While (File.Exists(outFilePath))
                        ' The first pass always runs, because the unversioned name exists.
                        ' Example: import-x.csv moves to import-x.001.csv, or to import-x.002.csv
                        ' if .001 is already taken. Earlier output is kept, never overwritten.
                        outFilePath = Path.Combine(importProcessFolder, $"{fileNameBase}.{fileVersion:D3}{fileNameExt}")
                        fileVersion += 1
                    End While
                    File.Move(Path.Combine(importProcessFolder, $"{fileNameBase}{fileNameExt}"), outFilePath)
                    success = True
                Catch ex As IOException When retryCount < maxRetries - 1
                    retryCount += 1
                    Threading.Thread.Sleep(3000)
                End Try
            End While
            If Not success Then
                Throw New ApplicationException($"Die Datei '{importPrepareFilename}' konnte nicht umbenannt werden. Sie wird möglicherweise gerade bearbeitet.")
            End If
        End If

        ' Neue Datei schreiben
        Try
            ' Append is False, so the file is replaced. Encoding.UTF8 makes StreamWriter write a
            ' byte-order mark.
            Using writer As New StreamWriter(importPrepareFilename, False, Text.Encoding.UTF8)
                ' These ten names must stay in the same order as the fields built for each row and
                ' read by ImportPaymentMatchFile.LoadFromCsv: date, payer, purpose, IBAN, amount,
                ' then AutoImport and two file/score pairs left empty for later filling.
                writer.WriteLine($"""Datum"";""Auftraggeber"";""Verwendungszweck"";""IBAN"";""Betrag"";""AutoImport"";""FirstFindFile"";""FirstScore"";""SecondFindFile"";""SecondScore""")
                For Each line In filteredLines
                    writer.WriteLine(line)
                Next
            End Using
        Catch ex As Exception
            Messaging.ShowErrBox($"Fehler beim Schreiben in die Datei: {importPrepareFilename}: ", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
            Exit Sub
        End Try

        ' Reached only after the output file was written. A write error returns earlier and leaves
        ' the date and the scores file untouched.
        If lastFilteredDate IsNot Nothing Then
            ' Letztes verarbeitetes Datum aktualisieren
            definition.LastImportPaymentDate = lastFilteredDate
        End If
        ' Save Scores to JSON
        Try
            Dim json = JsonConvert.SerializeObject(definition.Scores, Formatting.Indented)
            File.WriteAllText(scoresPath, json, Encoding.UTF8)
        Catch ex As Exception
            ' Unlike the write error above, which only shows a message box, a scores failure
            ' propagates to the caller.
            Throw New ApplicationException($"Fehler beim Schreiben der Scores-Datei '{scoresPath}': {ex.Message}", ex)
        End Try

    End Sub

    ''' <summary>
    ''' Enclosing quotes for a string
    ''' used for CSV-file...
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns></returns>
    Public Shared Function QuoteValue(value As String, Optional addQuotes As Boolean = False) As String

        If String.IsNullOrEmpty(value) Then value = ""

        ' Enclose the value in quotes if it doesn't start and end with quotes
        ' if addQuotes is enabled
        If addQuotes AndAlso Not value.StartsWith("""") AndAlso Not value.EndsWith("""") Then
            ' Reached only when the value has a quote at neither end. A value quoted on just one
            ' side is returned unchanged, and inner quotes are not doubled.
            Return $"""{value}"""
        Else
            Return value
        End If
    End Function


    ''' <summary>
    ''' Remove enclosing quotes for a string
    ''' </summary>
    ''' <param name="value"></param>
    ''' <returns>string w.out quotes</returns>
    Public Shared Function RemoveOuterQuotes(value As String) As String
        ' Strip enclosing quotes if present
        If String.IsNullOrEmpty(value) OrElse value = "" Then Return value

        ' Strips nested quote pairs and the spaces inside them. Example: ""12,50"" gives 12,50.
        ' The length check stops a lone quote char, which both starts and ends the string, from
        ' reaching Substring with a negative length.
        While value.StartsWith("""") AndAlso value.EndsWith("""") AndAlso value.Length > 1
            value = value.Substring(1, value.Length - 2).Trim()
        End While
        Return value
    End Function


    ''' <summary>
    ''' Encoding detection from import text file
    ''' </summary>
    ''' <param name="filePath"></param>
    ''' <returns></returns>
    Public Shared Function DetectEncoding(filePath As String) As Encoding
        Using stream As New FileStream(filePath, FileMode.Open, FileAccess.Read)
            Dim detector As New CharsetDetector()
            detector.Feed(stream)
            detector.DataEnd()
            If detector.Charset IsNot Nothing Then
                Return Encoding.GetEncoding(detector.Charset)
            End If
        End Using
        ' Used when Ude reports no charset. On .NET Framework this is the system ANSI code page.
        Return Encoding.Default
    End Function

    ''' <summary>
    ''' Analysiert eine CSV-Datei, um die korrekte ImportPaymentDefinition zu bestimmen.
    ''' Zuständig für csvDelimiter, csvStartMarker, und csvUseQuotes.
    ''' </summary>
    Public Shared Function AutoDetectDefinition(filename As String,
                                        Optional existingDefinition As ImportPaymentDefinition = Nothing) As ImportPaymentDefinition
        ' Verwende die vorhandene Definition, falls vorhanden, andernfalls erstelle eine neue
        Dim definition As ImportPaymentDefinition = If(existingDefinition, New ImportPaymentDefinition)
        definition.ExportDirectory = Path.GetDirectoryName(filename)
        ' Dateikodierung erkennen
        Dim detectedEncoding As Encoding = DetectEncoding(filename)
        ' The detected encoding is stored by its web name.
        definition.FileEncoding = detectedEncoding.WebName

        ' Analysiere die Datei nach spezifischen Kriterien
        Using reader As New StreamReader(filename, detectedEncoding)
            Dim lineNumber As Integer = 0
            Dim headerLineNumber As Integer = -1
            Dim columnsDict As New Dictionary(Of String, Integer)
            Dim LastFilteredDate As Date? = Nothing
            Dim sortedDescending As Boolean = True ' Initialize Flag

            ' Only the semicolon is tried. A comma-separated file yields no header with at least 4
            ' fields.
            Dim csvDelimiter As String = ";" ' Standard-Delimiter, aber auch "," ist üblich
            Dim csvUseQuotes As Boolean = False

            While Not reader.EndOfStream
                Dim line As String = reader.ReadLine().Trim() ' Entferne führende und nachgestellte Leerzeichen
                lineNumber += 1
                If String.IsNullOrWhiteSpace(line) Then Continue While

                ' Erste Spalte identifizieren, um zu sehen ob Anführungszeichen verwendet werden
                If line.Where(Function(c) c = """"c).Count >= 4 AndAlso
                   line.Where(Function(c) c = """"c).Count Mod 2 = 0 Then
                    ' Wenn die Zeile eine gerade Anzahl von Anführungszeichen enthält, könnte das ein Hinweis sein
                    csvUseQuotes = True
                End If

                ' Identifiziere den Header (Zeile mit Spaltennamen)
                Dim columns As String() = line.Split(New String() {csvDelimiter}, StringSplitOptions.None)
                ' A row counts as the header when it has at least 4 fields and every field has a
                ' letter, is at least 2 chars long, and has no "." or ",". This rejects data rows
                ' with dotted dates or decimal-comma amounts. Example:
                ' Buchungstag;Auftraggeber;IBAN;Betrag qualifies.
                If columns.Length >= 4 AndAlso ' Mindestens 4 Spalten
                    columns.All(Function(v) Not String.IsNullOrEmpty(Regex.Replace(v, "[^a-zA-Z]", "")) _
                                            AndAlso v.Length >= 2 _
                                            AndAlso Not v.Contains(".") _
                                            AndAlso Not v.Contains(",")) Then
                    headerLineNumber = lineNumber
                    definition.CsvStartLine = headerLineNumber
                    ' Anführungszeichen verwenden, falls sie in den Spalten vorhanden sind
                    csvUseQuotes = If(columns.All(Function(v) v.Trim().StartsWith("""") AndAlso v.Trim().EndsWith("""")), True, False)
                    definition.CsvUseQuotes = csvUseQuotes
                    For col_num As Integer = 0 To columns.Length - 1
                        Dim columnName As String = If(csvUseQuotes, columns(col_num).Trim(""""c), columns(col_num).Trim())
                        ' If a column name appears twice, the later index wins.
                        columnsDict(columnName) = col_num
                    Next
                    definition.ColumnsDict = columnsDict
                    Exit While ' Hier abbrechen, wenn die Spaltennamen gefunden wurden
                End If
            End While

            ' Falls kein Header gefunden wurde, Abbruch!
            If headerLineNumber = -1 Then
                Throw New ApplicationException("Konnte die Header-Zeile nicht identifizieren.")
            End If

            ' Identifizieren der relevanten Spaltennamen basierend auf Standard-Begriffen
            For Each kvp In definition.ColumnsDict
                Dim lowerKey As String = kvp.Key.ToLower()
                If lowerKey = "buchungstag" Or lowerKey = "datum" Or lowerKey = "buchung" And definition.ColumnDatum = "" Then
                    definition.ColumnDatum = kvp.Key
                ElseIf lowerKey.Contains("auftraggeber") OrElse
                       lowerKey.Contains("empfänger") OrElse
                       lowerKey.Contains("begünstigter") OrElse
                       lowerKey.Contains("beguenstigter") OrElse
                       lowerKey.Contains("zahlungspflichtiger") Then
                    ' Only the first payer-like column is kept. Date, amount, purpose and IBAN
                    ' take the last matching column instead.
                    If definition.ColumnAuftraggeber = "" Then
                        definition.ColumnAuftraggeber = kvp.Key
                    End If
                ElseIf lowerKey = "betrag" Then
                    definition.ColumnBetrag = kvp.Key
                ElseIf lowerKey.Contains("verwendungszweck") Or lowerKey.Contains("beschreibung") Then
                    definition.ColumnVerwendungszweck = kvp.Key
                ElseIf lowerKey.Contains("iban") Then
                    definition.ColumnIBAN = kvp.Key
                End If
            Next

            ' check descendant date's first-date > last-date
            While Not reader.EndOfStream
                Dim testline As String = reader.ReadLine().Trim()
                If String.IsNullOrWhiteSpace(testline) Then Continue While
                Dim columns As String() = testline.Split(New String() {csvDelimiter}, StringSplitOptions.None)
                Dim transactionDate As Date
                If DateTime.TryParse(definition.GetColumnValue(columns, definition.ColumnDatum), transactionDate) Then
                    ' Falls ein Datum vorhanden ist, wird es als Last-Date gesehen
                    If LastFilteredDate IsNot Nothing AndAlso
                        CType(LastFilteredDate, Date) < transactionDate Then
                        ' A single date later than its predecessor marks the file as ascending.
                        ' With zero or one dated row the file stays flagged descending.
                        sortedDescending = False ' File is not sorted descending
                    End If
                    LastFilteredDate = transactionDate
                End If
            End While

            ' Setze das Ergebnis für den CsvSortedDescending Flag
            definition.CsvSortedDescending = sortedDescending
            definition.CsvDelimiter = csvDelimiter
            definition.CsvUseQuotes = csvUseQuotes
            ' The header line number, so PrepareImport skips up to and including the header.
            definition.CsvStartLine = headerLineNumber

        End Using

        ' FileSpec kann erstellt werden
        Dim filenameBase As String = Path.GetFileName(filename)
        ' Every digit becomes a "?" wildcard, so later exports with other numbers match. Example:
        ' Konto_123.csv gives Konto_???.csv.
        definition.FileSpec = Regex.Replace(filenameBase, "\d", "?")
        Return definition
    End Function


    ''' <summary>
    ''' Prepares the bank statement (in place), matches its payments to the statements of the file
    ''' list and books each one matched; returns how many were booked.
    ''' </summary>
    Public Shared Function ImportAndBook(filename As String, definition As ImportPaymentDefinition, textTemplate As String) As Integer
        FetchImport(filename, definition, False)
        Dim prepared As String = Path.Combine(My.Application.ImportProcessFolder, $"import-{Path.GetFileName(filename)}")
        Return BookMatches(StartMatchingProcessWithLock(prepared), textTemplate)
    End Function

    ''' <summary>
    ''' Books each payment that found its statement (AutoImport) there, with the posting type of the
    ''' scores and the text of the template ("{ Auftraggeber }", "{ Verwendungszweck }", "{ IBAN }"
    ''' and the date placeholders filled in); returns how many were booked.
    ''' </summary>
    Public Shared Function BookMatches(matchFile As ImportPaymentMatchFile, textTemplate As String) As Integer
        Dim booked As Integer = 0
        AddHandler Actions.DocumentSaved, AddressOf Actions.ActionDocumentSaved
        Try
            For Each rec As ImportPaymentMatchRecord In matchFile.Records
                If Not rec.AutoImport.GetValueOrDefault() OrElse rec.Matches Is Nothing OrElse Not rec.Betrag.HasValue OrElse Not rec.Datum.HasValue Then Continue For
                Dim best = rec.Matches.Where(Function(m) m.Score.HasValue).OrderByDescending(Function(m) m.Score.Value).FirstOrDefault()
                If best Is Nothing Then Continue For
                Dim session As DocServer.Session = DocServer.Server.NewSession(False)
                Dim doc As DocServer.Document = session.Open(If(best.CacheRecord Is Nothing, best.FindFile, FManager.Cache.GetDateinameFromCR(best.CacheRecord)), "", False, False)
                Dim text As String = Regex.Replace(If(textTemplate, ""), "\{\s*(Auftraggeber|Verwendungszweck|IBAN)\s*\}", Function(m) CStr(CallByName(rec, m.Groups(1).Value, CallType.Get)), RegexOptions.IgnoreCase)
                Actions.AddPosting(session, doc, False, New PostingData With {.PostingType = matchFile.scores.PostingType, .InterestType = InterestValue.InterestModeEnum.None, .Datum = rec.Datum.Value, .Amount = rec.Betrag.Value, .Text = doc.RenderBuchungstext(text.Trim, rec.Datum.Value)}, False, False)
                booked += 1
            Next
        Finally
            RemoveHandler Actions.DocumentSaved, AddressOf Actions.ActionDocumentSaved
        End Try
        Return booked
    End Function

    ''' <summary>
    ''' Startet den Matching-Ablauf mit File-Locking zum Schutz vor Mehrfachbearbeitung.
    ''' Prüft, ob die Datei gesperrt werden kann. Wenn nicht, wird gewartet und erneut versucht.
    ''' </summary>
    ''' <param name="filepath">Der Pfad zur CSV-Datei, die das Matching durchlaufen soll.</param>
    ''' <returns>Eine Instanz von ImportPaymentMatchFile, die den Status beinhaltet.</returns>
    Public Shared Function StartMatchingProcessWithLock(filePath As String) As ImportPaymentMatchFile

        ' Pfad der Lockdatei
        Dim lockFilePath As String = $"{filePath}.lock"

        ' FileStream zum Locken der Datei
        Dim lockStream As FileStream = Nothing

        ' Retry-Parameter
        Const MaxRetries As Integer = 5 ' Maximaler Versuch zum Sperren der Datei
        Const RetryDelay As Integer = 2000 ' Wartezeit zwischen Versuchen in Millisekunden

        ' CreateNew with FileShare.None fails if the lock file exists, and an existing lock file
        ' also throws before that. Each failure waits 2 s, and the fifth failure throws, so the
        ' waits total at most 8 s.
        For attempt As Integer = 1 To MaxRetries
            Try
                ' Prüfen, ob die Lockdatei bereits existiert
                If File.Exists(lockFilePath) Then
                    Throw New IOException($"Die Datei '{filePath}' ist bereits gesperrt. Lock-Datei existiert.")
                End If

                ' Sperre die Datei, indem ein FileStream erstellt wird, um eine Lockdatei zu verwenden
                lockStream = New FileStream(lockFilePath, FileMode.CreateNew, FileAccess.Write, FileShare.None)

                ' Lockdatei mit einem Platzhalter-Inhalt schreiben (optional, um Sichtbarkeit des Locks zu gewährleisten)
                lockStream.WriteByte(&H0) ' "Locking"-Signal schreiben
                ' Puts the marker byte on disk so the lock file is visible to other processes.
                lockStream.Flush()

                ' ******************************************************
                ' *** Hauptlogik: Erstellen und Starten des Matchings ***
                ' ******************************************************
                ' Verwende das statische Feld für das Locking und das Matching
                _currentMatchFile = ImportPaymentMatchFile.LoadFromCsv(filePath, Nothing)
                _currentMatchFile.StartMatchingProcess()
                _currentMatchFile.Save() ' Speichert das Ergebnis nach dem Mapping

                ' Returning from inside the Try still runs the Finally block. The lock file is
                ' therefore closed and deleted before the caller gets the result, so the lock
                ' covers only the load, match and save steps.
                Return _currentMatchFile ' Gibt die verarbeitete Datei zurück

            Catch ex As IOException
                ' Falls wir nach allen Versuchen keine Sperre bekommen
                If attempt = MaxRetries Then
                    Throw New IOException($"Die Datei '{filePath}' konnte nach {MaxRetries} Versuchen nicht gesperrt werden.", ex)
                End If
                ' Sperren nicht möglich, da Datei bereits gesperrt oder Zugriffsfehler
                System.Threading.Thread.Sleep(RetryDelay) ' Warten und erneut versuchen
            Finally
                ' Datei schließen, sofern geöffnet
                If lockStream IsNot Nothing Then
                    lockStream.Close()
                    lockStream.Dispose()
                End If

                ' Lockdatei löschen, sofern sie von diesem Aufruf angelegt wurde
                If lockStream IsNot Nothing AndAlso File.Exists(lockFilePath) Then
                    Try
                        File.Delete(lockFilePath)
                    Catch ex As Exception
                        ' Fehlerbehandlung bei Löschen der Lockdatei
                    End Try
                End If
                lockStream = Nothing
            End Try
        Next

        Return Nothing
    End Function

End Class
