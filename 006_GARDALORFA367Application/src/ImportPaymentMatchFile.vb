' Reads a semicolon-separated payment list into records, each with two candidate file matches, and
' writes it back in the same column layout. LoadFromCsv is the only way to build an instance, so
' filename, cache and scores are always set before Save or StartMatchingProcess run. Scores come
' from a sibling JSON file unless the caller passes them in. StartMatchingProcess hands every
' record the same pre-filtered set of cache records and shows progress while it runs.
Imports System.Globalization
Imports System.IO
Imports Newtonsoft.Json

Public Class ImportPaymentMatchFile
    Friend ReadOnly Property filename As String = ""
    ''' <summary>
    ''' Taken from My.Application.FM_Cache at construction; StartMatchingProcess reads its record
    ''' list from here.
    ''' </summary>
    Friend ReadOnly Property cache As FManager.Cache = Nothing
    Friend Property FilteredCacheRecords As List(Of FManager.CacheRecord)
    Friend ReadOnly Property scores As ImportPaymentDefinition.PaymentImportScore = Nothing
    Public Property Records As List(Of ImportPaymentMatchRecord) = New List(Of ImportPaymentMatchRecord)

    ''' <summary>
    ''' Set only while loading, from records whose date parsed; both stay Nothing if no row has a
    ''' usable date.
    ''' </summary>
    Public Property MaxDate As Date?
    Public Property MinDate As Date?


    ''' <summary>
    ''' Private, so instances come only from LoadFromCsv, which fixes the target path that Save
    ''' later overwrites.
    ''' </summary>
    Private Sub New(filename As String, scores As ImportPaymentDefinition.PaymentImportScore)
        _filename = filename
        _cache = My.Application.FM_Cache
        Me._scores = scores
    End Sub

    Public Shared Function LoadWithLock(filePath As String) As ImportPaymentMatchFile
        Dim lockFilePath As String = $"{filePath}.lock"

        Dim lockStream As FileStream = Nothing

        Try
            ' Sperre einrichten
            lockStream = New FileStream(lockFilePath, FileMode.Create, FileAccess.Write, FileShare.None)

            ' Datei laden
            Dim loadedFile As ImportPaymentMatchFile = LoadFromCsv(filePath, Nothing)
            Return loadedFile
        Catch ex As IOException
            ' FileNotFoundException from LoadFromCsv derives from IOException, so a missing data
            ' file also arrives here and is rewrapped with this message.
            Throw New IOException($"Die Datei '{filePath}' wird bereits verwendet oder konnte nicht gesperrt werden.", ex)
        Finally
            ' Sperre aufheben
            If lockStream IsNot Nothing Then
                lockStream.Close()
                lockStream.Dispose()
                ' Runs only when this call created the lock stream, so a lock file held by another
                ' process is never deleted here.
                File.Delete(lockFilePath)
            End If
        End Try
    End Function

    Public Shared Function LoadFromCsv(filePath As String, Optional scores As ImportPaymentDefinition.PaymentImportScore = Nothing) As ImportPaymentMatchFile
        If Not File.Exists(filePath) Then
            Throw New FileNotFoundException($"Die Datei '{filePath}' wurde nicht gefunden.")
        End If

        ' When no scores are given, they are read from "<name>.scores.json" next to the data file.
        If scores Is Nothing Then scores = LoadScoresFromJson(filePath)

        Dim result As New ImportPaymentMatchFile(filePath, scores)

        Dim delimiter As Char = ";"c
        Dim useQuotes As Boolean = True

        Using reader As New StreamReader(filePath)
            Dim isHeaderSkipped As Boolean = False

            While Not reader.EndOfStream
                Dim line As String = reader.ReadLine()

                ' Header überspringen
                If Not isHeaderSkipped Then
                    isHeaderSkipped = True
                    ' The first line is always treated as the header, whatever it contains.
                    Continue While
                End If

                ' Semicolons inside quotes stay part of the value; only those outside quotes split fields.
                Dim fields As String() = SplitCsvLine(line, delimiter)

                ' Indexes 0 to 5 are read outside the Try, so a row with fewer than six fields
                ' throws and aborts the whole load.
                Dim record As New ImportPaymentMatchRecord(result) With {
                    .Datum = ParseNullableDate(fields(0), useQuotes),
                    .Auftraggeber = ImportPaymentController.RemoveOuterQuotes(fields(1)),
                    .Verwendungszweck = ImportPaymentController.RemoveOuterQuotes(fields(2)),
                    .IBAN = ImportPaymentController.RemoveOuterQuotes(fields(3)),
                    .Betrag = ParseNullableDecimal(fields(4), useQuotes),
                    .AutoImport = ParseNullableBoolean(fields(5), useQuotes)
                }

                ' Match columns 6 to 9 are read inside the Try; a short row or failed cache lookup
                ' is swallowed, and the record keeps the Matches it had after construction.
                Try
                    record.Matches = ParseMatches(
                        ImportPaymentController.RemoveOuterQuotes(fields(6)), fields(7), ImportPaymentController.RemoveOuterQuotes(fields(8)), fields(9)
                    )
                Catch ex As Exception
                    Dim msg = ex.Message
                End Try

                ' Min / Max Datum für Status
                With result
                    If record.Datum IsNot Nothing Then
                        ' Example: dates 2 Mar, 5 Jan, 9 Apr give MinDate 5 Jan and MaxDate 9 Apr.
                        If Not .MinDate.HasValue OrElse record.Datum < .MinDate.Value Then .MinDate = record.Datum
                        If Not .MaxDate.HasValue OrElse record.Datum > .MaxDate.Value Then .MaxDate = record.Datum
                    End If
                End With

                result.Records.Add(record)
            End While
        End Using

        Return result
    End Function

    ''' <summary>
    ''' Always returns exactly two wrappers, even when a file path is empty; an empty path gives a
    ''' wrapper with a Nothing CacheRecord instead of a cache lookup.
    ''' </summary>
    Private Shared Function ParseMatches(findFile1 As String, score1 As String, findFile2 As String, score2 As String) As List(Of ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper)
        Dim matches As New List(Of ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper)

        Dim cache As FManager.Cache = My.Application.FM_Cache

        Dim cacheRecord As FManager.CacheRecord = If(findFile1 = "", Nothing, cache.GetCacheRecordByFullpath(findFile1, False))
        matches.Add(New ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper() With {
        .FindFile = findFile1, .Score = ParseNullableInteger(score1), .CacheRecord = cacheRecord
    })

        cacheRecord = If(findFile2 = "", Nothing, cache.GetCacheRecordByFullpath(findFile2, False))
        matches.Add(New ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper() With {
        .FindFile = findFile2, .Score = ParseNullableInteger(score2), .CacheRecord = cacheRecord
    })

        Return matches
    End Function


    ''' <summary>
    ''' Unlike the two-argument overload, quotes are not stripped, so "85" gives 85 but a quoted
    ''' "85" gives Nothing; Save writes scores unquoted, which keeps them readable.
    ''' </summary>
    Private Shared Function ParseNullableInteger(value As String) As Integer?
        If Integer.TryParse(value, Nothing) Then
            Return CInt(value)
        Else
            Return Nothing
        End If
    End Function

    Private Shared Function ParseNullableBoolean(value As String, useQuotes As Boolean) As Boolean?
        Dim cleanedValue As String = If(useQuotes, ImportPaymentController.RemoveOuterQuotes(value), value).Trim()
        If String.IsNullOrEmpty(cleanedValue) Then Return Nothing
        ' "True", "true" or "1" give True; any other non-empty text gives False; blank gives
        ' Nothing. Save writes True/False, which round-trips.
        Return cleanedValue.Equals("True", StringComparison.OrdinalIgnoreCase) OrElse cleanedValue.Equals("1")
    End Function

    Private Shared Function RemoveOuterQuotes(value As String) As String
        If value.StartsWith("""") AndAlso value.EndsWith("""") Then
            Return value.Substring(1, value.Length - 2)
        End If
        Return value
    End Function


    ''' <summary>
    ''' Quotes toggle inQuotes and are kept in the field, so "a;b";c splits into "a;b" (with its
    ''' quotes) and c. A doubled quote toggles twice and leaves the state unchanged.
    ''' </summary>
    Private Shared Function SplitCsvLine(line As String, delimiter As Char) As String()
        Dim fields As New List(Of String)
        Dim current As New System.Text.StringBuilder()
        Dim inQuotes As Boolean = False
        For Each ch As Char In line
            If ch = """"c Then
                inQuotes = Not inQuotes
                current.Append(ch)
            ElseIf ch = delimiter AndAlso Not inQuotes Then
                fields.Add(current.ToString())
                current.Clear()
            Else
                current.Append(ch)
            End If
        Next
        fields.Add(current.ToString())
        ' With an unbalanced quote the quote-aware result is discarded and the line is split at
        ' every semicolon instead.
        If inQuotes Then Return line.Split(delimiter)
        Return fields.ToArray()
    End Function

    Private Shared Function ParseNullableDate(value As String, useQuotes As Boolean) As Date?
        value = RemoveOuterQuotes(value)
        Dim result As Date
        ' Parsed with the current culture; empty or unparsable text gives Nothing.
        If Date.TryParse(value, result) Then
            Return result
        Else
            Return Nothing
        End If
    End Function

    Private Shared Function ParseNullableDecimal(value As String, useQuotes As Boolean) As Decimal?
        ' Commas become dots before an invariant parse, so "12,50" gives 12.50, while "1.234,56"
        ' becomes "1.234.56" and yields Nothing.
        value = RemoveOuterQuotes(value).Replace(",", ".")
        Dim result As Decimal
        If Decimal.TryParse(value, NumberStyles.Any, CultureInfo.InvariantCulture, result) Then
            Return result
        Else
            Return Nothing
        End If
    End Function

    Private Shared Function ParseNullableInteger(value As String, useQuotes As Boolean) As Integer?
        value = RemoveOuterQuotes(value)
        Dim result As Integer
        If Integer.TryParse(value, result) Then
            Return result
        Else
            Return Nothing
        End If
    End Function

    Private Shared Function LoadScoresFromJson(filePath As String) As ImportPaymentDefinition.PaymentImportScore
        ' ChangeExtension replaces only the last extension: "payments.csv" becomes
        ' "payments.scores.json".
        Dim scoresPath As String = Path.ChangeExtension(filePath, "scores.json")
        If Not File.Exists(scoresPath) Then
            ' A missing scores file is not an error; a default score object is used.
            Return New ImportPaymentDefinition.PaymentImportScore()
        End If

        Try
            Dim jsonContent As String = File.ReadAllText(scoresPath, System.Text.Encoding.UTF8)
            Return JsonConvert.DeserializeObject(Of ImportPaymentDefinition.PaymentImportScore)(jsonContent)
        Catch ex As Exception
            ' Read or JSON errors are rewrapped with the scores path so the caller sees which file
            ' failed.
            Throw New ApplicationException($"Fehler beim Laden der Scores-Datei '{scoresPath}': {ex.Message}", ex)
        End Try
    End Function


    ''' <summary>
    ''' Overwrites the file the instance was loaded from, writing a header and then one line per
    ''' record in the column order LoadFromCsv reads.
    ''' </summary>
    Public Sub Save()
        If String.IsNullOrEmpty(filename) Then
            Throw New InvalidOperationException("Der Dateiname wurde nicht gesetzt.")
        End If

        Using writer As New StreamWriter(filename, False, System.Text.Encoding.UTF8)
            writer.WriteLine("""Datum"";""Absender"";""Verwendungszweck"";""IBAN"";""Betrag"";""AutoImport"";""FirstFindFile"";""FirstScore"";""SecondFindFile"";""SecondScore""")

            For Each record In Records
                ' Sicherstellen, dass bestFirst und bestSecond existieren
                Dim bestFirst As ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper = If(record.Matches.Count > 0, record.Matches(0), Nothing)
                ' Only the first two matches are written; any further entries in Matches are
                ' dropped from the file.
                Dim bestSecond As ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper = If(record.Matches.Count > 1, record.Matches(1), Nothing)

                ' Vertauschung prüfen
                If bestFirst?.Score IsNot Nothing AndAlso bestSecond?.Score IsNot Nothing AndAlso bestFirst.Score < bestSecond.Score Then
                    ' Vertauschen, wenn nötig
                    Dim temp As ImportPaymentMatchRecord.ImportPaymentCacheRecordmatchWrapper = bestSecond
                    bestSecond = bestFirst
                    bestFirst = temp
                End If

                ' Dates are written as yyyy-MM-dd and amounts as invariant F2 (12.5 becomes
                ' 12.50), which ParseNullableDecimal reads back; amount, AutoImport and scores are
                ' left unquoted.
                Dim line As String = $"{ImportPaymentController.QuoteValue(record.Datum?.ToString("yyyy-MM-dd"), True)};" &
                                     $"{ImportPaymentController.QuoteValue(record.Auftraggeber, True)};" &
                                     $"{ImportPaymentController.QuoteValue(record.Verwendungszweck, True)};" &
                                     $"{ImportPaymentController.QuoteValue(record.IBAN, True)};" &
                                     $"{record.Betrag?.ToString("F2", CultureInfo.InvariantCulture)};" &
                                     $"{record.AutoImport?.ToString};" &
                                     $"{ImportPaymentController.QuoteValue(bestFirst?.FindFile, True)};" &
                                     $"{If(Not bestFirst Is Nothing AndAlso Not bestFirst?.Score Is Nothing, bestFirst.Score.ToString, "")};" &
                                     $"{ImportPaymentController.QuoteValue(bestSecond?.FindFile, True)};" &
                                     $"{If(Not bestSecond Is Nothing AndAlso Not bestSecond?.Score Is Nothing, bestSecond.Score.ToString, "")}"

                writer.WriteLine(line)
            Next
        End Using
    End Sub

    Public Sub StartMatchingProcess()
        Dim frmProgress As New frmProgress
        frmProgress.Show()

        ' Filtere vor, um ungültige Datensätze zu überspringen
        Dim fmCache As List(Of FManager.CacheRecord) = cache.CacheRecordList
        ' Only cache records with some positive remaining amount (principal, advance costs, costs,
        ' or either interest) become candidates; fully settled ones are never matched.
        Dim filteredCache As List(Of FManager.CacheRecord) = fmCache.Where(Function(c) c.RestHF > 0 OrElse c.RestVzKosten > 0 OrElse c.RestKosten > 0 OrElse c.RestHfZinsen > 0 OrElse c.RestKostenZinsen > 0).ToList()

        Dim totalRecords As Integer = Records.Count
        Dim progressCount As Integer = 0

        For Each paymentMatch As ImportPaymentMatchRecord In Records
            ' Übergebe nur die gefilterten Datensätze
            paymentMatch.ProcessCacheRecords(filteredCache)
            progressCount += 1
            ' Reports the count of finished records against the total after each one, e.g. 3 of
            ' 10.
            frmProgress.UpdateProgress(progressCount, totalRecords)
        Next

        frmProgress.Close()

        MsgBox("Fertig!")
    End Sub

End Class
