' Builds per-posting-type suggestion texts and imports delimited text files into a document's
' journal. AutoTexts.getAllAutoTexts maps every PostingTypeEnum value to a list of German default
' texts, and some of those lists get extra month-stamped entries relative to today. The import
' class has two shared loaders, and each reads the file twice with TextFieldParser. The first pass
' counts records; in the standard loader it also builds a DataTable for inspection. The second
' pass turns each record into an importRecord and adds it to doc.Journal. Both loaders report
' through the shared Progress event, which handlers can use to cancel, and the standard loader
' also raises ImportLoaded before any posting is added.
Namespace EVVONEX.DocServer

#Region "Autotexts"
    Public Class AutoTexts
        ''' <summary>
        ''' Every value of PostingTypeEnum gets a key; types not named in the Select below map to an
        ''' empty list. The month-based entries depend on Today, so calls made in different months
        ''' can return different lists.
        ''' </summary>
        Public Shared Function getAllAutoTexts() As Dictionary(Of GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum, List(Of String))
            Dim AutoTexts As New Dictionary(Of GARDALOR.FA367.DocServer.PostingEnums.PostingTypeEnum, List(Of String))
            Dim defaultZahlungTexts() As String = New String() {"Zahlung", "Mietzahlung", "Rate "}
            Dim defaultZahlungAufHFTexts() As String = New String() {"Zahlung auf Hauptforderung", "Zahlung auf HF", "Tilgung", "Gutschrift"}
            Dim defaultForderungTexts() As String = New String() {"Forderung", "Forderungsänderung", "Hauptforderung", "Mietforderung", "Leasingrate", "Rechnung "}
            Dim defaultverzinsteKostenTexts() As String = New String() {"festgesetzte Kosten", "Bürgel", "Creditreform", "Einigungsgebühr", "Inkassokosten", "Nebenforderungen"}
            Dim defaultUnverzinsteKostenTexts() As String = New String() {"EMA-Gebühr", "VA-Gebühr", "EMA-Auskunft", "EV-Gebühr", "Gerichtskosten", "Gerichtsvollzieher-Kosten", "Mahnkosten", "Recherchekosten (Detektei)", "sonstige Kosten", "unverzinsliche Kosten", "ZV-Gebühr"}
            Dim defaultZinsänderungstexte() As String = New String() {"Änderung Zinssatz"}
            Dim defaultZinstitelungstexte() As String = New String() {"Titulierung Zinsen"}
            Dim defaultZinsverjährungtext() As String = New String() {"Zinsverjährung"}
            Dim defaultZinsenBisHeutetext() As String = New String() {"Zinsen bis heute"}

            For Each en As Object In [Enum].GetValues(GetType(PostingEnums.PostingTypeEnum))
                Dim defaultTexts() As String = New String() {}
                Dim autotextlist As New List(Of String)
                Select Case DirectCast(en, PostingEnums.PostingTypeEnum)
                    Case PostingEnums.PostingTypeEnum.Forderungsänderung
                        autotextlist.AddRange(defaultForderungTexts)
                        ' Adds 24 entries in month-major order: with the current year written Y,
                        ' the order is Mietforderung (Y-1)-01, Y-01, (Y-1)-02, Y-02 and so on up
                        ' to Y-12, so months of the current year still in the future are included.
                        For m As Integer = 1 To 12
                            For y As Integer = DateAndTime.Year(Today) - 1 To DateAndTime.Year(Today)
                                autotextlist.Add("Mietforderung " & Format(y, "####") & "-" & Format(m, "00"))
                            Next
                        Next

                    Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                        autotextlist.AddRange(defaultUnverzinsteKostenTexts)
                    Case PostingEnums.PostingTypeEnum.festgesetzteKosten, PostingEnums.PostingTypeEnum.verzinsteKosten
                        autotextlist.AddRange(defaultverzinsteKostenTexts)

                    Case PostingEnums.PostingTypeEnum.Zinsänderung
                        autotextlist.AddRange(defaultZinsänderungstexte)

                    Case PostingEnums.PostingTypeEnum.Zinsverjährung
                        autotextlist.AddRange(defaultZinsverjährungtext)

                    Case PostingEnums.PostingTypeEnum.Zinstitulierung
                        autotextlist.AddRange(defaultZinstitelungstexte)

                    Case PostingEnums.PostingTypeEnum.ZinsenBisHeute
                        autotextlist.AddRange(defaultZinsenBisHeutetext)

                    Case PostingEnums.PostingTypeEnum.Zahlung
                        autotextlist.AddRange(defaultZahlungTexts)
                        Dim d As Date
                        ' The loop runs m = 1, 0, -1 … -12, which is 14 iterations from next month
                        ' back to twelve months ago. For a call in month M, the first entry is M+1
                        ' and the last is M-12, each formatted yyyy-MM.
                        For m As Integer = 1 To 12 * -1 Step -1
                            d = DateAdd(DateInterval.Month, m, Today)
                            autotextlist.Add("Mietzahlung " & Format(d, "yyyy-MM"))
                        Next

                    Case PostingEnums.PostingTypeEnum.ZahlungAufHF
                        autotextlist.AddRange(defaultZahlungAufHFTexts)
                End Select
                AutoTexts.Add(DirectCast(en, PostingEnums.PostingTypeEnum), autotextlist)

            Next
            Return AutoTexts
        End Function
    End Class

#End Region

    ''' <summary>
    ''' Has only shared members. The loaders raise the events with the target document as sender, so
    ''' a subscriber can use sender to tell which document is being filled.
    ''' </summary>
    Public Class import

#Region "Event argument definitions"

        ''' <summary>
        ''' Shared events: a single handler attached here receives progress from every import in the
        ''' process. A handler may set Cancel on the passed args to stop the row loop after the
        ''' current record, and it sees Show = False when the import finishes.
        ''' </summary>
        Public Shared Event Progress(ByVal sender As Object, ByVal e As ProgressEventargs)
        Public Shared Event ImportLoaded(ByVal sender As Object, ByVal e As ImportEventargs)


        ''' <summary>
        ''' progress event argument class
        ''' </summary>
        Public Class ProgressEventargs
            Inherits EventArgs

            ''' <summary>
            ''' number to display as max or 100%
            ''' </summary>
            Public Property Max As Integer
            ''' <summary>
            ''' number which be displayed as 'percent' done of 'max'
            ''' </summary>
            Public Property Value As Integer
            ''' <summary>
            ''' any text to be displayed in the progress dialogs main body
            ''' </summary>
            Public Property Text As String
            ''' <summary>
            ''' set to true to have the progress dialog being flagged for abort
            ''' </summary>
            Public Property Cancel As Boolean = False
            ''' <summary>
            ''' If at some point you only want to hide the progress indicator,
            ''' set Show to false
            ''' </summary>
            Public Property Show As Boolean = True

        End Class
        ''' <summary>
        ''' Import event argument class
        ''' </summary>
        Public Class ImportEventargs
            Inherits EventArgs

            ''' <summary>
            ''' one Method of transferring the loaded data is a list of string()
            ''' </summary>
            Public Property ImportList As List(Of String())

            ''' <summary>
            ''' the loaded data as a list of import records
            ''' </summary>
            Public Property Data As List(Of importRecord)

            ''' <summary>
            ''' best suited is to have the loading moved to a Datatable and attach it
            ''' </summary>
            Public Property DataTable As DataTable

            ''' <summary>
            ''' flag to cancel the import
            ''' </summary>
            Public Property Cancel As Boolean = False
            ''' <summary>
            ''' maybe use a configuration for extracting the imported records, if no configuration is attached, try autodiscovery 
            ''' </summary>
            Public Property Configuration As importConfiguration
        End Class

#End Region


#Region "load methods"

        ''' <summary>
        ''' Imports a file whose first record is always skipped, because first stays True and is
        ''' never cleared; each later record becomes an importRecord posting. Only postings dated
        ''' after the hard-coded 1900 cutoff and not after today are added, with NORMAL flags. If
        ''' the file does not exist, nothing happens and no event is raised. Progress.Max is the
        ''' record total from the first pass, and Value rises by one for each record read, malformed
        ''' ones included.
        ''' </summary>
        Public Shared Sub ImportCSVfileKirmes(doc As Document, CsvFilename As String, Optional delimiter As String = ";")
            Dim importlist As New List(Of String)

            Dim e As New ProgressEventargs() With {.Value = 0, .Text = "Datei wird importiert, bitte warten Sie einen Moment...!"}
            If System.IO.File.Exists(CsvFilename) Then
                Dim RowCount As Integer = 0
                Try
                    ' This pass only counts; malformed lines still count,
                    ' and any other exception ends counting with the total so far.
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(CsvFilename)
                        MyReader.TextFieldType = FileIO.FieldType.Delimited
                        MyReader.Delimiters = New String() {delimiter}
                        Do Until MyReader.EndOfData
                            Try
                                Dim currentRow As String() = MyReader.ReadFields()

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException

                            End Try
                            RowCount += 1
                        Loop
                    End Using
                Catch ex As Exception

                End Try
                e.Max = RowCount
                ' The second pass re-opens the file from the start, because the counting parser
                ' above has already been disposed.
                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(CsvFilename)
                    MyReader.TextFieldType = FileIO.FieldType.Delimited
                    MyReader.Delimiters = New String() {delimiter}

                    Dim currentRow As String()

                    'entsprechend wieder aufrufen für einzelbuchungen:
                    Dim linecount As Integer = 0

                    Dim first As Boolean = True
                    Do While Not MyReader.EndOfData
                        Try
                            currentRow = MyReader.ReadFields()
                            ' Because first is never cleared, this test only excludes the record
                            ' read at linecount 0. A malformed first line still uses up that slot,
                            ' since linecount advances after the Catch.
                            If Not first Or linecount > 0 Then
                                Dim p As JournalPosting = New importRecord(currentRow, doc)
                                ' Records dated outside the accepted range are dropped without a
                                ' message and still count toward progress.
                                If p.Date > CDate("01.01.1900") And p.Date <= Today Then
                                    doc.Journal.Add(p, PostingEnums.PostingAddFlags.NORMAL)
                                End If
                            End If
                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            ' Only MalformedLineException is caught here: the bad line gets one
                            ' message box, and the loop continues with the next record.
                            MsgBox("Die Zeile " & ex.Message & " ist ungültig und wird übersprungen!")
                        End Try
                        linecount += 1
                        e.Value = linecount
                        RaiseEvent Progress(doc, e)
                        ' Postings added before the cancel stay in the journal.
                        If e.Cancel = True Then Exit Do


                    Loop
                End Using
                ' This last event, with Show False, tells the progress display to close.
                e.Show = False
                RaiseEvent Progress(doc, e)
            End If
        End Sub

        ''' <summary>
        ''' Works like the Kirmes loader, except that the first pass also fills a DataTable of
        ''' string columns. That table is handed, together with a column configuration, to
        ''' ImportLoaded handlers before any posting is written. When containsHeaders is True, the
        ''' first record names the columns and is not imported. Otherwise the columns are named
        ''' spalte_1, spalte_2, … and the first record is treated as data. A Config passed by the
        ''' caller is kept; without one, TryAutoDiscoverColumns derives a configuration from the
        ''' table.
        ''' </summary>
        Public Shared Sub ImportCSVfileStandard(doc As Document, CsvFilename As String, Optional delimiter As String = ",",
                                         Optional containsHeaders As Boolean = False, Optional Config As importConfiguration = Nothing)
            Dim importlist As New List(Of String())

            Dim e As New ProgressEventargs() With {.Value = 0, .Text = "Datei wird importiert, bitte warten Sie einen Moment...!"}
            Dim Data As DataTable = New DataTable
            If System.IO.File.Exists(CsvFilename) Then
                Dim RowCount As Integer = 0
                Try
                    Dim isHeaderline As Boolean = True
                    Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(CsvFilename)
                        MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                        MyReader.Delimiters = New String() {delimiter}

                        Dim currentRow As String()
                        ' Loop through all fields in the file. 
                        While Not MyReader.EndOfData
                            Try
                                currentRow = MyReader.ReadFields()
                                ' The column count is fixed by the first record: a 5-field first
                                ' line yields 5 columns. A later row with more fields makes
                                ' Rows.Add throw, and the outer Catch then ends loading with the
                                ' rows read so far.
                                If isHeaderline = True Then
                                    'initiate Datatable with headers
                                    If containsHeaders Then
                                        Dim ListOfHeaders As New List(Of String)(currentRow)
                                        'Create a List of Headernames
                                        Dim l As Integer = ListOfHeaders.Count
                                        For i As Integer = 1 To l
                                            'and add an empty column of type String and the Name from the list
                                            Data.Columns.Add(New DataColumn(ListOfHeaders.Item(i - 1), GetType(String)))
                                        Next

                                    Else
                                        'anonymous headers erzeugen (spalte_1, spalte_2,...)
                                        Dim ListOfHeaders As New List(Of String)(currentRow)
                                        Dim l As Integer = ListOfHeaders.Count
                                        For i As Integer = 1 To l
                                            Data.Columns.Add(New DataColumn("spalte_" & i, GetType(String)))
                                        Next
                                        importlist.Add(currentRow)
                                        Data.Rows.Add(currentRow)
                                    End If
                                Else
                                    importlist.Add(currentRow)
                                    Data.Rows.Add(currentRow)
                                End If

                            Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException

                            End Try
                            ' RowCount includes the header and malformed lines, the same way
                            ' linecount advances in the second pass, so Value reaches Max when
                            ' both passes read the whole file.
                            RowCount += 1
                            isHeaderline = False

                        End While
                    End Using
                Catch ex As Exception

                End Try

                ' Autodiscovery runs only when the caller supplied no configuration.
                If Not Data Is Nothing AndAlso Config Is Nothing Then
                    Config = importConfiguration.TryAutoDiscoverColumns(Data)
                End If

                e.Max = RowCount


                Dim ea As New ImportEventargs With {.DataTable = Data, .Cancel = False, .Configuration = Config}
                ' Handlers receive the table and configuration and may set Cancel. Cancelling
                ' returns here, before the second pass, so the journal is left untouched.
                RaiseEvent ImportLoaded(doc, ea)
                If ea.Cancel Then Exit Sub

                Using MyReader As New Microsoft.VisualBasic.FileIO.TextFieldParser(CsvFilename)
                    MyReader.TextFieldType = Microsoft.VisualBasic.FileIO.FieldType.Delimited
                    MyReader.Delimiters = New String() {delimiter}

                    Dim currentRow As String()

                    'entsprechend wieder aufrufen für einzelbuchungen:
                    Dim linecount As Integer = 0

                    Dim first As Boolean = containsHeaders
                    Do While Not MyReader.EndOfData
                        Try
                            currentRow = MyReader.ReadFields()
                            ' The first record is skipped only when it holds the headers.
                            If Not first Or linecount > 0 Then
                                Dim p As JournalPosting = New importRecord(currentRow, doc)
                                ' Uses the same date window as the Kirmes loader; rows outside it
                                ' are skipped without a message.
                                If p.Date > CDate("01.01.1900") And p.Date <= Today Then
                                    doc.Journal.Add(p, PostingEnums.PostingAddFlags.NORMAL)
                                End If
                            End If

                        Catch ex As Microsoft.VisualBasic.FileIO.MalformedLineException
                            MsgBox("Die Zeile " & ex.Message & " ist ungültig und wird übersprungen!")
                        End Try
                        linecount += 1

                        e.Value = linecount
                        RaiseEvent Progress(doc, e)

                        If e.Cancel = True Then Exit Do


                    Loop
                End Using
                e.Show = False ' flag progress indicator for close
                RaiseEvent Progress(doc, e)
            End If
        End Sub


        Public Enum ImportStyleEnum
            Standard
            Kirmes
            SavedConfig
        End Enum


#End Region

    End Class


End Namespace
