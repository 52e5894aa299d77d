' Reads field values out of a Word document by moving the application's shared Selection to named
' bookmarks. It then takes the bookmark's own table cell, the cell after it, or the next word. The
' named accessors each pair one of these readers with a fixed bookmark name. The interest
' accessors pass the cell text through PercentTextValue to get a rate and a mode. Each reader
' moves the Selection to its own bookmark first, so calls can come in any order, but every call
' leaves the user's selection moved.
Imports GARDALOR.FA367.DocServer
Imports Microsoft.Office.Interop.Word
Imports GARDALOR.FA367.DocServer.Reporting


Friend Class DocBookmarks
    Public Shared Function Schuldner(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadSameCell(Doc, "Schuldner")
    End Function
    Public Shared Function Gläubiger(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Gläubiger = ReadNextCell(Doc, "Bgläubiger")
    End Function
    Public Shared Function InSachen(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        InSachen = ReadSameCell(Doc, "In_Sachen")
    End Function
    Public Shared Function Hauptforderung(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Hauptforderung = ReadNextCell(Doc, "Hauptforderung")
    End Function
    Public Shared Function Zinsberechnung(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Zinsberechnung = ReadNextCell(Doc, "Zinsberechnung")
    End Function
    Public Shared Function Aktenzeichen(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadSameCell(Doc, "Register")
    End Function
    ''' <summary>
    ''' Liest den Wert des Zähler-Bookmarks und wandelt ihn in in Integer um
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function Zähler(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Integer
        ' The counter is the word after the bookmark. A missing bookmark yields "", which then
        ' fails conversion below.
        Dim strZähler As String = ReadNextWord(Doc, "zähler")
        strZähler = WordImport.LeftNumbers(LTrim(RTrim(strZähler)), True)
        Dim intRet As Integer
        Try
            intRet = CInt(strZähler)
        Catch ex As Exception
            ' After a failed conversion the error is reported and 0 is returned, because intRet
            ' still holds its default value.
            ErrorMessage("Fehler beim Ermitteln des Wertes der Textmarke 'Zähler' (Umwandeln in Integer)!", ex)
        End Try
        Return intRet
    End Function

#Region "zinses"
    Public Shared Function ZPO104iZins(ByVal Doc As Microsoft.Office.Interop.Word.Document) As InterestValue
        ' The rate is read from the cell after the bookmark, then split into a number and a mode
        ' by PercentTextValue.
        Return PercentTextValue(ReadNextCell(Doc, "ZPO104i"))
    End Function
    Public Shared Function HFZins(ByVal Doc As Microsoft.Office.Interop.Word.Document) As InterestValue
        Return PercentTextValue(ReadNextCell(Doc, "Zinssatz"))
    End Function
    ''' <summary>
    ''' Unlike ReadNextCell, this neither checks that the bookmark exists nor trims the text, and it
    ''' catches nothing, so any error Word raises reaches the caller.
    ''' </summary>
    Public Shared Function readZPO104i(ByVal App As Microsoft.Office.Interop.Word.Application, ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Dim results As String                   ' Defines variable.
        ' Get text of the cell after the
        ' bookmark and put it in variable.
        App.Selection.GoTo(What:=Microsoft.Office.Interop.Word.WdGoToItem.wdGoToBookmark, Name:="ZPO104i")
        App.Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
        results = App.Selection.Range.Text
        Return results
    End Function
#End Region


#Region "Textmarken lesen"


    ''' <summary>
    ''' Liest das Wort hinter der Textmarke
    ''' </summary>
    ''' <param name="doc"></param>
    ''' <param name="BookmarkName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadNextWord(ByVal doc As Microsoft.Office.Interop.Word.Document, ByVal BookmarkName As String) As String
        Dim retVal As String
        If GotoBookmark(doc, BookmarkName) Then
            Try
                With doc.Application.Selection
                    Dim unit = WdUnits.wdWord
                    ' wdExtend grows the selection by one word from the bookmark rather than
                    ' moving the cursor, so Range.Text below is that word. Fields inside it are
                    ' updated first so a computed value is current when read.
                    .MoveRight(unit, 1, WdMovementType.wdExtend)
                    .Fields.Update()
                    retVal = .Range.Text
                End With
            Catch ex As Exception
                ' Any Word error while moving or updating gives "", the same result as a missing
                ' bookmark.
                retVal = ""
            End Try
        Else
            retVal = ""
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Liest die Zelle nach der Textmarke
    ''' </summary>
    ''' <param name="Doc"></param>
    ''' <param name="BookmarkName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadNextCell(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByVal BookmarkName As String) As String
        ' Word Dokument
        Dim retVal As String
        If Doc.Bookmarks.Exists(BookmarkName) Then
            Try
                With Doc.Application.Selection
                    .GoTo(Microsoft.Office.Interop.Word.WdGoToItem.wdGoToBookmark, , , BookmarkName.ToString)
                    ' Moving by wdCell selects the next table cell, so the bookmark has to sit
                    ' inside a table for this to read anything.
                    .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
                    retVal = LTrim(RTrim(Doc.Application.Selection.Text))
                End With
            Catch ex As Exception
                ' Errors here reach the caller instead of turning into "", unlike ReadNextWord and
                ' ReadSameCell.
                Throw ex
            End Try
        Else
            retVal = ""
        End If
        Return retVal
    End Function
    ''' <summary>
    ''' Liest den Text in derselben Zeile der Textmarke, Linke Spalte
    ''' </summary>
    ''' <param name="Doc"></param>
    ''' <param name="BookmarkName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function ReadSameCell(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByVal BookmarkName As String) As String
        ' Word Dokument
        Dim texttoreturn As String
        If GotoBookmark(Doc, BookmarkName) Then
            With Doc.Application.Selection
                Try
                    ' Stepping one cell left and then back right selects the whole of the
                    ' bookmark's own cell, whatever part of it the bookmark covered. The text is
                    ' returned untrimmed, unlike ReadNextCell.
                    .MoveLeft(Microsoft.Office.Interop.Word.WdUnits.wdCell)
                    .MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
                    texttoreturn = Doc.Application.Selection.Range.Text

                Catch ex As Exception
                    texttoreturn = ""
                End Try
            End With
        Else
            texttoreturn = ""
        End If
        Return texttoreturn
    End Function
    ''' <summary>
    ''' Markiert die Textmarke im Dokument
    ''' </summary>
    ''' <param name="Doc"></param>
    ''' <param name="BookmarkName"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function GotoBookmark(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByVal BookmarkName As String) As Boolean
        If Doc.Bookmarks.Exists(BookmarkName) Then
            Try
                With Doc.Application.Selection
                    ' Besides reporting success, this leaves the Selection at the bookmark, which
                    ' ReadNextWord and ReadSameCell build on.
                    .GoTo(Microsoft.Office.Interop.Word.WdGoToItem.wdGoToBookmark, , , BookmarkName)
                    Return True
                End With
            Catch ex As Exception
                Return False
            End Try
        Else
            Return False
        End If
    End Function
#End Region
#Region "Hilfsfunktionen"
    ''' <summary>
    ''' Diagnostic console dump: the document path, then each bookmark name, flagging any that
    ''' GotoBookmark cannot reach. It leaves the Selection at the last bookmark it reached.
    ''' </summary>
    Public Shared Sub ShowBookmarks(ByVal Doc As Microsoft.Office.Interop.Word.Document)
        System.Console.WriteLine("------")
        System.Console.WriteLine(Doc.FullName)
        Dim BM As Bookmark
        For Each BM In Doc.Bookmarks
            System.Console.WriteLine(BM.Name)
            If Not GotoBookmark(Doc, BM.Name) Then
                System.Console.WriteLine("KOMISCH! nicht gefunden: " & BM.Name)
            End If
        Next BM
        System.Console.WriteLine("---Fertig---")
    End Sub
    Private Shared Function PercentTextValue(ByVal text As String) As InterestValue
        ' Only the part before the first % is tried as a number. CDec parses it with the current
        ' culture.
        Dim numberText As String = Split(text, "%", -1, CompareMethod.Text)(0)
        Dim p As Decimal = Decimal.Zero
        Dim interest As New InterestValue
        ' The mode becomes EZB when the text contains ÜB, EZB or basiszins in any letter case.
        ' Otherwise InterestType keeps whatever default InterestValue gives it.
        If InStr(UCase(text), "ÜB") > 0 Or InStr(UCase(text), "EZB") > 0 Or InStr(LCase(text), "basiszins") > 0 Then
            interest.InterestType = InterestValue.InterestModeEnum.EZB
        End If
        Try
            p = CDec(numberText)
        Catch ex As Exception
            ' Fallback: take the text up to the first space. Example: "5 Punkte über EZB" has no
            ' %, so the first try parses the whole text and fails. Splitting at the space gives
            ' "5", so the result is rate 5 with mode EZB.
            numberText = Split(text, " ", -1, CompareMethod.Text)(0)
            Try
                p = CDec(numberText)
            Catch ex2 As Exception
                ' Text that still cannot be parsed, including empty text, ends as rate zero
                ' instead of throwing.
                p = Decimal.Zero
            End Try
        End Try
        interest.InterestRateValue = p
        Return interest
    End Function
#End Region
End Class
