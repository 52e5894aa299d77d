#Region "Imports"

Imports GARDALOR.FA367.Toolbox.Messaging
Imports GARDALOR.EVVONEX.DocServer.Display
Imports GARDALOR.FA367.DocServer
#End Region

#Region "add:csv"

''' <summary>
''' Writes the postings of a statement as a delimited text file, one header row and then one row per
''' posting. A caller opens the file with CreateNewDocument, writes with FillCsvDocument and ends
''' with CloseDocument; every write goes through Output into the shared _OutStream, so
''' FillCsvDocument needs an open stream first. initialize fills the inherited
''' columnHeadersBuchungen, which drives the header row, and InsertLine writes its 22 fields in the
''' same order as those 22 columns. Delimiter and quote character are per instance and apply to
''' every field.
''' </summary>
Public Class csvOUT
    Inherits baseOUT

    ''' <summary>
    ''' Nothing while no file is open; IsOpen reports exactly this, and Output writes to it without
    ''' checking.
    ''' </summary>
    Private _OutStream As IO.StreamWriter
    ''' <summary>
    ''' Holds the name as given, or that name joined to the session's DocPath when CreateNewDocument
    ''' resolves a path-less name.
    ''' </summary>
    Private _FileName As String
    Private _Session As DocServer.Session

    ' RFC4180 specifies a comma as the delimiter and a “"” as the quote character.
    ' We use a semicolon because this is the default separator for the de-DE locale. 
    Private _Delimiter As String = ";"

    ''' <summary>
    ''' A single double-quote character. An empty string switches quoting off in Output.
    ''' </summary>
    Private _QuoteCharacter As String = """"

    ''' <summary>
    ''' Only HeaderText is used by the CSV output; widths and offsets are not read here. The column
    ''' order must match the field order in InsertLine, or headers and values shift against each
    ''' other.
    ''' </summary>
    Friend Overrides Sub initialize()
        With columnHeadersBuchungen
            .Add(New column("Datum", 1.05D, 0D)) 'Datum
            .Add(New column("Buchungstyp", 2.6D, 0D)) 'Buchungstyp
            .Add(New column("Bezeichnung", 2.6D, 0D)) 'Bezeichnung

            .Add(New column("Zinssatz", 0.85D, 0D)) 'Zinssatz
            .Add(New column("Zinssatz Absolut", 0.85D, 0D)) 'Zinssatz Absolut

            .Add(New column("Betrag", 1.66D, 0D)) 'Betrag
            .Add(New column("ForderungZahlung", 1.66D, 0D)) 'ForderungZahlung / Kosten
            .Add(New column("Kosten", 1.66D, 0D)) 'Kosten / unverzinste Kosten

            .Add(New column("Zinstage", 0.66D, 0D)) 'Zinstage
            .Add(New column("neue Zinsen Kosten", 1.5D, 0D)) 'Neue Zinsen Kosten
            .Add(New column("neue Zinsen HF", 1.5D, 0D)) 'Neue Zinsen HF

            .Add(New column("Verrechng. Kosten", 1.52D, 0D)) 'Verrechng. Kosten (EKK)
            .Add(New column("Verrechng. Kosten-Zinsen", 1.52D, 0D)) 'Verrechng. Kosten-Zinsen (MZK)

            .Add(New column("Verrechng. verz. Kosten", 1.52D, 0D)) 'Verrechng. verz. Kosten (MK)
            .Add(New column("Verrechng. Zinsen Forderg.", 1.52D, 0D)) 'Verrechng. Zinsen Forderg. (MZF)
            .Add(New column("Verrechng. Forderung", 1.66D, 0D)) 'Verrechng. Forderung (EHF)

            .Add(New column("Rest Kosten unverz.", 1.52D, 0D)) 'Rest Kosten unverz. (EK)
            .Add(New column("Rest Zinsen Kosten", 1.52D, 0D)) 'Rest Zinsen Kosten (ZK)

            .Add(New column("Rest Kosten verzinsl.", 1.52D, 0D)) 'Rest Kosten verzinsl. (MK)
            .Add(New column("Rest Zinsen Forderg.", 1.52D, 0D)) 'Rest Zinsen Forderg. (MZF)
            .Add(New column("Rest Forderung", 1.66D, 0D)) 'Rest Forderung (HF)
            .Add(New column("Rest Gesamt", 1.66D, 0D)) 'Rest Gesamt
        End With
    End Sub


    ''' <summary>
    ''' The session is read only by CreateNewDocument to find the active document and its folder; it
    ''' may be Nothing.
    ''' </summary>
    Public Sub New(session As DocServer.Session)
        _Session = session
    End Sub


    Public Property Delimiter As String
        Get
            Return _Delimiter
        End Get
        Set(value As String)
            ' Nothing or "" falls back to ";", so fields always have a separator. The per-call
            ' delimiter argument of Output has no such fallback for "".
            If value Is Nothing OrElse value = "" Then
                _Delimiter = ";"
            Else
                _Delimiter = value
            End If
        End Set
    End Property 'Delimiter


    Public Property QuoteCharacter As String
        Get
            Return _QuoteCharacter
        End Get
        Set(value As String)
            ' Only Nothing restores the double quote; "" is kept and turns quoting off.
            _QuoteCharacter = If(value Is Nothing, """", value)
        End Set
    End Property 'QuoteCharacter


    Public ReadOnly Property FileName As String
        Get
            Return _FileName
        End Get
    End Property

    Public ReadOnly Property IsOpen As Boolean
        Get
            Return _OutStream IsNot Nothing
        End Get
    End Property


    ''' <summary>
    ''' Writes header, postings and footer in that order into the already open stream.
    ''' </summary>
    Public Sub FillCsvDocument(fa367 As DocServer.Document)

        initialize()

        InsertHeader(fa367)
        InsertData(fa367)
        InsertFooter(fa367)

    End Sub


    ''' <summary>
    ''' Returns True once a writer is open. Any exception is reported through ShowError and ends
    ''' with False, leaving _FileName set to the requested name.
    ''' </summary>
    Public Function CreateNewDocument(filename As String) As Boolean
        _FileName = filename

        Try
            ' Bedeutung der beiden If Bedingungen:
            ' Damit wir auch sicher eine Datei ohne Pfad im aktuellen DocDir geöffnet haben.
            If InStr(filename, ":") = 0 AndAlso InStr(filename, "\\") = 0 Then
                ' Runs only for a name with no ":" and no "\\" and only with an active document.
                ' Otherwise the name is opened as given, relative to the process's current
                ' directory.
                If _Session IsNot Nothing AndAlso _Session.ActiveDocument IsNot Nothing Then

                    '*** Wenn Dokument im Auslagerungsmodus geöffnet ist, der Dateiname aber noch ein Standardname ist "<neu>",
                    '*** dann wird auch der Dateiname unbrauchbar. Wenn das Dokument aber vor dem Export gespeichert wurde,
                    '*** sollte auch eine brauchbare CSV-Datei entstehen. 
                    If _Session.ActiveDocument.Filename Is Nothing OrElse _Session.ActiveDocument.Filename = "" Then

                        ' An unnamed document is saved first so that DocPath can be used; when
                        ' FileSave returns False, no file is created.
                        If Not My.Application.FaApplication.FileSave() Then
                            Return False
                        End If

                        ' Only this branch joins the name with DocPath. If the active document
                        ' already has a file name, a path-less name stays relative to the current
                        ' directory.
                        If _Session.DocPath Is Nothing Then
                            Return False
                        Else
                            _FileName = IO.Path.Combine(_Session.DocPath, filename)
                        End If

                    End If

                End If
            End If

            ' An existing file is renamed to a numbered backup before writing, so earlier exports
            ' are kept.
            If IO.File.Exists(_FileName) Then BackupByRename(_FileName)
            ' Append is False, so the file is created or truncated.
            _OutStream = My.Computer.FileSystem.OpenTextFileWriter(_FileName, False)

            Return _OutStream IsNot Nothing

        Catch ex As Exception
            Dim msg As String = ex.Message

            Try
                If ex.InnerException IsNot Nothing Then
                    msg &= " " & ex.InnerException.Message
                End If
            Catch e As Exception
                ' ignore
            End Try

            ' The message shows the filename argument, not the resolved _FileName.
            ShowError(
            "Fehler beim Erstellen des Dokuments: '" & filename & "'",
            "",
            ex,
            "")

        End Try

        ' Reached only after the Catch block has shown the error.
        Return False
    End Function


    ''' <summary>
    ''' A failing move is rethrown and lands in CreateNewDocument's Catch, so no writer is opened
    ''' over the old file.
    ''' </summary>
    Private Sub BackupByRename(filename As String)

        Dim backupFileName As String = getBackupFileName(filename)
        Try

            IO.File.Move(filename, backupFileName)

        Catch ex As Exception
            Throw ex
        End Try

    End Sub

    ''' <summary>
    ''' For an existing "Konto.csv" the loop tries "Konto.1.CSV", then "Konto.2.CSV", and stops at
    ''' the first name that does not exist. It is called only for an existing file, so i is at least
    ''' 1.
    ''' </summary>
    Private Shared Function getBackupFileName(DocFileName As String) As String
        Dim result As String = DocFileName
        Dim i As Integer = 0

        While IO.File.Exists(result)
            i += 1
            result = IO.Path.ChangeExtension(DocFileName, "." & i & ".CSV")
        End While

        Return result
    End Function

    ''' <summary>
    ''' Any exception from Close, including the NullReferenceException when no file is open, is
    ''' swallowed; the field is reset either way.
    ''' </summary>
    Public Sub CloseDocument()

        Try
            _OutStream.Close()
        Catch ex As Exception
            ' ignore
        End Try
        _OutStream = Nothing

    End Sub


    ''' <summary>
    ''' i is 1-based, so with 22 columns the 22nd call passes EOL = True and the row ends without a
    ''' trailing delimiter. An empty column list writes nothing, not even a line break.
    ''' </summary>
    Private Sub InsertHeader(fa367 As DocServer.Document)

        Dim i As Integer = 0

        For Each cell As column In columnHeadersBuchungen
            i += 1
            Output(cell.HeaderText, (i >= columnHeadersBuchungen.Count))
        Next

    End Sub

    '----------

    Private Sub InsertData(fa367 As DocServer.Document)

        ' One line per posting, in the order the document's Postings yields them.
        For Each Buchung As JournalPosting In fa367.Postings
            InsertLine(Buchung, fa367)
        Next

    End Sub

    Private Sub InsertFooter(fa367 As DocServer.Document)
        ' nothing 
    End Sub

    ''' <summary>
    ''' The two loops run over the numeric enum range Costs to MainDebit, so the consumed and rest
    ''' columns follow the enum's value order. The base rate is looked up with the posting's own
    ''' document.
    ''' </summary>
    Private Sub InsertLine1(Buchung As JournalPosting)

        With Buchung
            '************************* eingekürzte Variante*************************
            'Datum
            Output(Format(.Date, _shortDateFormat))
            'Buchungstyp
            Output(PostingEnums.PostingTypeDisplay(.PostingType))
            'Text
            Output(.Text)
            'Zinssatz
            Output(.InterestRateDisplay(False), False)
            'Zinssatz absolut
            Output(.GetAbsoluteRateDisplay(InterestManager.GetBaseRateAt(.Date, .document), False), False)

            'Betrag
            Output(FormatDec(.Amount, False, False), False)
            'ForderungZahlung / Kosten
            Output(AmountDebitPaymentDisplay(Buchung, False), False)
            'Kosten / unverzinste Kosten
            Output(BetragKostenDisplay(Buchung, False), False)

            'Zinstage
            Output(FormatNum(Buchung.InterestDays))
            'Neue Zinsen Kosten
            Output(Buchung.NewCostInterest)
            'Neue Zinsen HF
            Output(Buchung.NewMainDebitInterest)

            ' Every enum value between Costs and MainDebit gets a column, including any value
            ' added to that range later.
            For AG As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.Costs To AccountGroup.AccountGroupEnum.MainDebit
                Output(Buchung.Consumed(AG))
            Next

            For AG As AccountGroup.AccountGroupEnum = AccountGroup.AccountGroupEnum.Costs To AccountGroup.AccountGroupEnum.MainDebit
                Output(Buchung.Rest(AG))
            Next
            ' The total is the last field and ends the line.
            Output(FormatDec(Buchung.RestList.Sum, False, False), True)
            '************************* eingekürzte Variante*************************
        End With

    End Sub


    ''' <summary>
    ''' Writes the 22 fields in the column order of initialize; all but the last end with the
    ''' delimiter.
    ''' </summary>
    Private Sub InsertLine(Buchung As JournalPosting, fa367 As Document)

        With Buchung
            'Datum
            Output(Format(.Date, _shortDateFormat))
            'Buchungstyp
            Output(PostingEnums.PostingTypeDisplay(.PostingType))
            'Text
            Output(.Text)
            'Zinssatz
            Output(.InterestRateDisplay(False), False)
            'Zinssatz absolut
            Output(.GetAbsoluteRateDisplay(InterestManager.GetBaseRateAt(.Date, fa367), False), False)

            'Betrag
            Output(FormatDec(.Amount, False, False), False)
            'ForderungZahlung / Kosten
            Output(AmountDebitPaymentDisplay(Buchung, False), False)
            'Kosten / unverzinste Kosten
            Output(BetragKostenDisplay(Buchung, False), False)

            'Zinstage
            Output(FormatNum(Buchung.InterestDays))
            'Neue Zinsen Kosten
            Output(Buchung.NewCostInterest)
            'Neue Zinsen HF
            Output(Buchung.NewMainDebitInterest)

            'Verrechng. Kosten (EKK)
            Output(FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.Costs).Credit, False, False))
            'Verrechng. Kosten-Zinsen (MZK)
            If CType(.PostingType, PostingEnums.PostingTypeEnum) = PostingEnums.PostingTypeEnum.Zinsverjährung Then
                ' For Zinsverjährung the column shows the negated Debit instead of the Credit, so
                ' a Debit of 12.50 is written as -12.50 in FormatDec's formatting.
                Output(FormatDec(-(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Debit), False, False))
            Else
                Output(FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.CostInterest).Credit, False, False))
            End If

            'Verrechng. verz. Kosten (MK)
            Output(FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.InterestedCosts).Credit, False, False))
            'Verrechng. Zinsen Forderg. (MZF)
            If CType(.PostingType, PostingEnums.PostingTypeEnum) = PostingEnums.PostingTypeEnum.Zinsverjährung Then
                ' Same rule as for cost interest: Zinsverjährung shows the negated Debit of the
                ' main-debit interest.
                Output(FormatDec(-(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Debit), False, False))
            Else
                Output(FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Credit, False, False))
            End If

            'Verrechng. Forderung (EHF)
            Output(FormatDec(.ConsumptionList.Value(AccountGroup.AccountGroupEnum.MainDebit).Credit, False, False))

            'Rest Kosten unverz. (EK)
            Output(FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.Costs).Balance, False, False))
            'Rest Zinsen Kosten (ZK)
            Output(FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.CostInterest).Balance, False, False))

            'Rest Kosten verzinsl. (MK)
            Output(FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.InterestedCosts).Balance, False, False))
            'Rest Zinsen Forderg. (MZF)
            Output(FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.MainDebitInterest).Balance, False, False))
            'Rest Forderung (HF)
            Output(FormatDec(.RestList.Value(AccountGroup.AccountGroupEnum.MainDebit).Balance, False, False))
            'Rest Gesamt

            If .RestValue.Balance > 0 Then
                ' A positive RestValue balance writes a marker text instead of the sum. A negative
                ' balance with a positive sum writes the error text. Every other case, for example
                ' balance -3 with sum 0, writes the formatted sum.
                Output(".RestValue.Balance > 0!", True)
            ElseIf .RestValue.Balance < 0 AndAlso .RestList.Sum > 0 Then
                Output("Fehler: Summe >0 UND Restwert<0", True)
            Else
                Output(FormatDec(Buchung.RestList.Sum, False, False), True)
            End If

        End With

    End Sub


    ''' <summary>
    ''' Nothing becomes "", so with quoting on an empty field is written as two quote characters.
    ''' Embedded quotes are doubled: with a double quote, a"b becomes "a""b". Nothing for delimiter
    ''' or quoteCharacter falls back to the instance settings.
    ''' </summary>
    Private Sub Output(cst As String, Optional EOL As Boolean = False, Optional delimiter As String = Nothing, Optional quoteCharacter As String = Nothing)

        Dim value As String = cst
        If value Is Nothing Then value = ""
        Dim cDeli As String = If(delimiter Is Nothing, _Delimiter, delimiter)
        Dim cQuote As String = If(quoteCharacter Is Nothing, _QuoteCharacter, quoteCharacter)
        Dim cOUT As String
        ' Without quoting the value is written raw, so a value containing the delimiter produces
        ' extra fields on reading.
        If cQuote = "" Then
            cOUT = value
        Else
            cOUT = cQuote & value.Replace(cQuote, cQuote & cQuote) & cQuote
        End If

        ' A field that is not the last gets the delimiter appended; the last one ends the line
        ' with the writer's line terminator.
        If Not EOL Then
            _OutStream.Write(cOUT & cDeli)
        Else
            _OutStream.WriteLine(cOUT)
        End If

    End Sub

End Class

#End Region
