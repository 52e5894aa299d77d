' Holds the settings for importing payments from CSV files and stores them as indented UTF-8 JSON.
' Load reads a file back and records its path in Filename, and Save writes to that path when
' called without an argument. A new definition with no path is saved in the import definitions
' folder, named after Name or a timestamp. GetColumnValue reads one field from an already split
' CSV row through ColumnsDict, which maps column names to zero-based positions. The nested score
' class holds tuning numbers and filters that are serialized with the definition.
Imports System.IO
Imports Newtonsoft.Json

Public Class ImportPaymentDefinition

    ''' <summary>
    ''' Integer weights with defaults; the initializers run in the constructor Json.NET calls, so a
    ''' property missing from the JSON keeps its default value here.
    ''' </summary>
    Public Class PaymentImportScore
        Public Property ScoreAutoForderung As Integer = 20
        Public Property ScoreAutoForderungTolerant As Integer = 2
        Public Property ScoreAutoZahlung As Integer = 30
        Public Property ScoreAutoZahlungTolerant As Integer = 3
        Public Property ScoreRestForderungen As Integer = 20
        Public Property ScoreRestForderungenInvers As Integer = -100000 ' Invertierter Score für Reste

        Public Property ScoreIBAN As Integer = 100
        Public Property ScoreIBANTolerant As Integer = 100
        Public Property ScoreKontoinhaber As Integer = 100
        Public Property ScoreKontoinhaberTolerant As Integer = 80
        Public Property ScoreSchuldnerVornameNameAuftraggeber As Integer = 100
        Public Property ScoreSchuldnerVornameNameAuftraggeberTolerant As Integer = 100
        Public Property ScoreSchuldnerVornameNameVWZ As Integer = 70
        Public Property ScoreSchuldnerVornameNameVWZTolerant As Integer = 70

        Public Property ScoreSchuldnerNameAuftraggeber As Integer = 60
        Public Property ScoreSchuldnerNameAuftraggeberTolerant As Integer = 50
        Public Property ScoreSchuldnerNameVWZ As Integer = 40
        Public Property ScoreSchuldnerNameVWZTolerant As Integer = 30
        Public Property ScoreObjektsuche As Integer = 20
        Public Property ScoreObjektsucheTolerant As Integer = 15
        Public Property ScoreVertragsnummer As Integer = 100
        Public Property ScoreVertragsnummerTolerant As Integer = 50
        Public Property ScoreAktenzeichen As Integer = 100
        Public Property ScoreAktenzeichenTolerant As Integer = 30

        Public Property ScoreSchwellenwert As Integer = 120

        Public Property ScoreDebitor As Integer = 10
        Public Property ScoreDebitorTolerant As Integer = 2

        Public Property ScoreFilter_1 As Integer = 1
        Public Property ScoreFilter_2 As Integer = -1

        Public Property ScoreMindestabstand As Integer = 20

        Public Property Filter_1 As String
        Public Property Filter_2 As String

        Public Property PostingType As DocServer.PostingEnums.PostingTypeEnum = DocServer.PostingEnums.PostingTypeEnum.Zahlung
        Public Property AccountGroup As EVVONEX.DocServer.AccountGroup.AccountGroupEnum = EVVONEX.DocServer.AccountGroup.AccountGroupEnum.General
        ''' <summary>
        ''' These are nullable public fields, not properties; Json.NET still serializes public
        ''' fields, so they are written and read like the properties.
        ''' </summary>
        Public BetragMin As Decimal?
        Public BetragMax As Decimal?
    End Class

    Public Property Name As String = ""
    Public Property Filename As String = ""

    Public Property ExportDirectory As String = ""
    Public Property FileSpec As String = "*.csv"

    Public Property LastImportFileDate As Date? = Nothing
    Public Property LastImportPaymentDate As Date? = Nothing

    Public Property ColumnDatum As String = ""
    Public Property ColumnAuftraggeber As String = ""
    Public Property ColumnVerwendungszweck As String = ""
    Public Property ColumnIBAN As String = ""
    Public Property ColumnBetrag As String = ""
    Public Property PatternVertragsnummer As String = ""

    Public Property CsvDelimiter As String = ";"
    Public Property CsvUseQuotes As Boolean = True
    Public Property CsvStartLine As Integer = 1
    Public Property CsvSortedDescending As Boolean = True

    Public Property Scores As New PaymentImportScore

    Public Property Whitelist As String
    Public Property Blacklist As String

    Public BetragMin As Decimal?
    Public BetragMax As Decimal?


    ''' <summary>
    ''' Json.NET calls this constructor too, so a loaded definition gets the timestamp first and
    ''' keeps it only if the JSON has no Name.
    ''' </summary>
    Public Sub New()
        ' Verwende das aktuelle Datum und die Uhrzeit als Namen
        ' Dies stellt sicher, daß der Name auch in Dateinamen verwendet werden kann und einen sinnvollen Default-Wert hat
        Dim defaultName = DateTime.Now.ToString("yyyy-MM-dd-HHmmss")
        Name = defaultName
    End Sub

    Public Sub Save(Optional filename As String = "")
        Try
            ' An empty argument falls back to the path set by Load or assigned earlier.
            If filename = "" Then filename = Me.Filename

            Dim json As String
            If String.IsNullOrEmpty(filename) Then
                Dim defaultName = DateTime.Now.ToString("yyyy-MM-dd-HHmmss")
                Dim s = Name
                ' Strips characters that are not allowed in file names from Name itself, so the
                ' cleaned name is also what gets serialized below; for example, "Bank A/B" becomes
                ' "Bank AB".
                Name = New String(s.Where(Function(c) Not Path.GetInvalidFileNameChars().Contains(c)).ToArray())
                If Name.Trim() <> "" Then
                    filename = Path.Combine(My.Application.ImportDefinitionsFolder, $"Zahlungsimport-{Name}.json")
                Else
                    ' Used when Name is empty or only whitespace after cleaning.
                    filename = Path.Combine(My.Application.ImportDefinitionsFolder, $"Zahlungsimport-{defaultName}.json")
                End If
            End If

            ' Serializes every public property and field, including Filename, ColumnsDict and
            ' FileEncoding as its name; EncodingObject is left out.
            json = JsonConvert.SerializeObject(Me, Formatting.Indented)
            File.WriteAllText(filename, json, System.Text.Encoding.UTF8)
        Catch ex As Exception
            ' Any failure, such as a folder that cannot be written, surfaces as
            ' ApplicationException with the target path and the original exception inside.
            Throw New ApplicationException($"Fehler beim Speichern der Datei '{filename}': {ex.Message}", ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps a column name to its zero-based index in a split CSV row and is persisted with the
    ''' definition.
    ''' </summary>
    Public Property ColumnsDict As New Dictionary(Of String, Integer)

    ''' <summary>
    ''' Returns an empty string when the name is not mapped or its index lies past the end of the
    ''' row, so short rows do not throw.
    ''' </summary>
    Friend Function GetColumnValue(columnValues() As String, columnName As String) As String
        Dim index As Integer = -1
        Dim value As String = ""
        If ColumnsDict.ContainsKey(columnName) Then
            index = ColumnsDict(columnName)
        End If

        ' Example: ColumnsDict("Betrag") = 4 on a row of four values gives index 4, which is not
        ' below 4, so the result is empty.
        If index > -1 AndAlso index < columnValues.Length Then
            value = columnValues(index)

            ' Removes only one outer pair of quotes, e.g. "Miete" in quotes becomes Miete; the
            ' inner text stays unchanged.
            If Me.CsvUseQuotes AndAlso value.StartsWith("""") AndAlso value.EndsWith("""") Then
                value = value.Substring(1, value.Length - 2)
            End If
        End If

        Return value
    End Function


    Public Shared Function Load(filename As String) As ImportPaymentDefinition
        Dim config As ImportPaymentDefinition
        Try
            If Not File.Exists(filename) Then
                Throw New FileNotFoundException($"Die Datei '{filename}' wurde nicht gefunden.")
            End If
            Dim json As String = File.ReadAllText(filename, System.Text.Encoding.UTF8)

            config = JsonConvert.DeserializeObject(Of ImportPaymentDefinition)(json)
            ' Set after deserializing so that a later Save without an argument overwrites this
            ' same file, whatever path the JSON itself held.
            config.Filename = filename
        Catch ex As Exception
            ' The not-found case above is wrapped here as well, so callers only see
            ' ApplicationException.
            Throw New ApplicationException($"Fehler beim Laden der Datei '{filename}': {ex.Message}", ex)
        End Try
        Return config
    End Function

    ''' <summary>
    ''' Stored as the encoding's web name, e.g. utf-8, and turned back into an Encoding object when
    ''' set, so a loaded definition restores its encoding by name.
    ''' </summary>
    Public Property FileEncoding As String
        Get
            Return _fileEncoding.WebName
        End Get
        Set(value As String)
            _fileEncoding = Text.Encoding.GetEncoding(value)
        End Set
    End Property
    ''' <summary>
    ''' Uses the platform default encoding until a name is assigned.
    ''' </summary>
    Private _fileEncoding As Text.Encoding = Text.Encoding.Default

    ''' <summary>
    ''' Left out of the JSON because FileEncoding already stores the same value as a name.
    ''' </summary>
    <JsonIgnore>
    Public ReadOnly Property EncodingObject As Text.Encoding
        Get
            Return _fileEncoding
        End Get
    End Property

End Class
