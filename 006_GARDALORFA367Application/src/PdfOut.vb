' Renders a Journal of postings into a PDF with PdfSharp and opens it once it is saved.
' OnApplicationFillDocument runs the subclass header, InsertData for the rows and InsertFooter for
' the closing blocks, then saves unless the output was cancelled. CreateNewDocument must run
' before that, because it resolves _FileName. Drawing shares a vertical cursor (LinePosition,
' measured from MarginTop) and a horizontal cell cursor (_colnum and _Left) over
' columnHeadersBuchungen. NewPage adds one XGraphics and one XTextFormatter per page, and
' PageNumber indexes them. A page break always pairs InsertPageFooter with a following
' InsertHeader.
Imports GARDALOR.FA367.DocServer
Imports GARDALOR.FA367.Toolbox
Imports PdfSharp
Imports PdfSharp.Drawing
Imports PdfSharp.Drawing.Layout
Imports PdfSharp.Pdf
Imports Ude

Public MustInherit Class PdfOut

    Inherits baseOUT

    ''' <summary>
    ''' Set only by CreateNewDocument when useLogo is True; NewPage then prefers the cached bitmap
    ''' in _LogoFile over _LogoFilename.
    ''' </summary>
    Protected _UseLogo As Boolean = False
    ''' <summary>
    ''' Loaded at most once from My.Settings.Logo_Filename; once it holds an image,
    ''' CreateNewDocument does not read the file again.
    ''' </summary>
    Protected _LogoFile As System.Drawing.Image = Nothing
    Protected _LogoFilename As String = ""
    ''' <summary>
    ''' Lazily loaded from _LogoFilename by NewPage and then reused on every later page, so that
    ''' file is read once per instance.
    ''' </summary>
    Private _LogoFromFilename As XImage = Nothing
    ''' <summary>
    ''' NewPage overwrites these three rectangles on each page that gets a logo: _destRect is the
    ''' target area on the page in points, and _LogoRect covers the whole source image.
    ''' </summary>
    Protected _pageRect As XRect = New PdfSharp.Drawing.XRect(0, 0, 1000, 1000)
    Protected _LogoRect As XRect = New PdfSharp.Drawing.XRect(0, 0, 1000, 1000)
    Protected _destRect As XRect = New PdfSharp.Drawing.XRect(0, 0, 150, 150)
    ''' <summary>
    ''' Resolved output path; SaveAndOpenDocument replaces it with the numbered fallback name when
    ''' the first save fails.
    ''' </summary>
    Protected _FileName As String
    Protected _Session As Session
    ''' <summary>
    ''' When True, OnApplicationFillDocument still lays out every page but skips saving and opening
    ''' the file.
    ''' </summary>
    Protected _Cancelled As Boolean = False

    ''' <summary>
    ''' The session may be Nothing; CreateNewDocument then keeps a bare document name as it was
    ''' given.
    ''' </summary>
    Public Sub New(ByVal session As Session)
        MyBase.New()
        _Session = session
    End Sub

    ''' <summary>
    ''' PdfSharp takes its fonts from this resolver in every output; it is set once, before the
    ''' first XFont of the first output.
    ''' </summary>
    Shared Sub New()
        ' The shared constructor runs before any instance field initializer, so FontPaging and
        ' FontFooter2 are created with this resolver in place; the Nothing check leaves an already
        ' installed resolver untouched.
        If PdfSharp.Fonts.GlobalFontSettings.FontResolver Is Nothing Then PdfSharp.Fonts.GlobalFontSettings.FontResolver = New DejaVuFontResolver
    End Sub

    Public Property Cancelled As Boolean
        Get
            Return _Cancelled
        End Get
        Set(value As Boolean)
            _Cancelled = value
        End Set
    End Property

    ''' <summary>
    ''' The logo image is read from My.Settings.Logo_Filename at most once per instance and only
    ''' when useLogo is True. logoFileName is kept separately as the fallback that NewPage loads
    ''' once and reuses on every page.
    ''' </summary>
    Public Overloads Sub CreateNewDocument(ByVal filename As String, Optional ByVal logoFileName As String = "", Optional ByVal useLogo As Boolean = False)
        ' Stored even when useLogo is False, because NewPage falls back to this name whenever no
        ' cached bitmap exists.
        _LogoFilename = logoFileName
        If useLogo = True Then
            _UseLogo = True
            ' If the settings file is missing, _UseLogo is still True but _LogoFile stays Nothing,
            ' so NewPage uses _LogoFilename instead.
            If _LogoFile Is Nothing AndAlso System.IO.File.Exists(My.Settings.Logo_Filename) Then
                ' wir lesen das Logo nur einmal, falls eins gefunden wurde.
                ' As a 32-bit copy: PdfSharp draws no indexed image under Mono (a palette PNG or
                ' GIF, a grey JPEG).
                _LogoFile = New System.Drawing.Bitmap(System.Drawing.Image.FromFile(My.Settings.Logo_Filename))
            End If
        End If

        ' Kept as given unless it has neither ":" nor "\\"; only such a bare name is combined with
        ' a directory below.
        _FileName = filename

        Try
            ' beim Bearbeiten aus dem Programm heraus sind nur Dokumentname angegeben
            If InStr(filename, ":") = 0 AndAlso InStr(filename, "\\") = 0 Then
                ' kein Laufwerksbuchstabe und kein UNC-Name
                If Not _Session Is Nothing AndAlso Not _Session.ActiveDocument Is Nothing Then
                    ' Dokumentname und Pfad aus Session
                    If _Session.ActiveDocument.Filename Is Nothing OrElse _Session.ActiveDocument.Filename = "" Then
                        ' kein Dokumentname gesetzt. Dann ist ActiveDocument.Filename noch nicht abgespeichert
                        ' wir speichern rasch ab, um den Pfad aus Session.ActiveDocument zu bekommen.
                        If Not My.Application.FaApplication.FileSave() Then
                            ' When saving fails the method ends here: no backup is made and
                            ' _FileName stays the bare name.
                            Exit Sub
                        End If
                        ' A save that still leaves DocPath empty also ends the method with
                        ' _FileName unresolved.
                        If _Session.DocPath Is Nothing Then
                            Exit Sub
                        End If
                        _FileName = System.IO.Path.Combine(_Session.DocPath, filename)
                    Else
                        ' Example: "Forderung.pdf" with the active document stored as
                        ' C:\Akten\fall.fa367 gives C:\Akten\Forderung.pdf.
                        _FileName = System.IO.Path.Combine(System.IO.Path.GetDirectoryName(_Session.ActiveDocument.Filename), filename)
                    End If
                End If
            End If

            'Backup des bestehenden Inputfiles
            If System.IO.File.Exists(_FileName) Then
                ' Runs only when a file already exists under the resolved name.
                BackupByRename(_FileName)
            End If
        Catch ex As Exception
            Dim s As String = ex.Message
            Try
                If Not ex.InnerException Is Nothing Then
                    s = s & " " & ex.InnerException.Message
                End If
            Catch ex2 As Exception

            End Try
            ' The message names the filename argument, not the resolved path; the exception is not
            ' rethrown, so the caller goes on to fill the document.
            Messaging.ShowError("Fehler beim Erstellen des Dokuments: '" & filename & "'", "", ex, "")
        End Try

    End Sub

    Private Sub BackupByRename(ByVal filename As String)
        Dim bakName As String = getBackupFileName(filename)
    End Sub

    ''' <summary>
    ''' Returns the first name that does not exist yet. Example: if C:\x\A.pdf exists, it tries
    ''' C:\x\A.1.PDF, then C:\x\A.2.PDF and so on. A name that does not exist is returned unchanged.
    ''' </summary>
    Private Shared Function getBackupFileName(ByVal DocFileName As String) As String
        Dim ii As Integer = 0
        Dim s As String = DocFileName
        While (System.IO.File.Exists(s))
            ii += 1
            ' ChangeExtension replaces only the last extension, so ".pdf" becomes ".<n>.PDF" and
            ' the base name is kept.
            s = System.IO.Path.ChangeExtension(DocFileName, "." & ii & ".PDF")
        End While

        Return s

    End Function

    ''' <summary>
    ''' Saves the shared PdfDocument under _FileName, or under a numbered fallback if that fails. It
    ''' then writes the optional account dump and hands the file to the shell; fa367 is used only
    ''' for the dump.
    ''' </summary>
    Protected Sub SaveAndOpenDocument(ByVal fa367 As Document)

        Dim saveException As Exception = Nothing

        If Not TrySaveDocument(_FileName, saveException) Then
            ' retry using the generated backup file name or show error
            Dim origName As String = _FileName
            ' From here on the fallback name is used for the second save, the debug dump and the
            ' opening.
            _FileName = getBackupFileName(_FileName)

            Dim saveException2 As Exception = Nothing
            If Not TrySaveDocument(_FileName, saveException2) Then

                Dim showException As Exception = saveException2
                If showException Is Nothing Then showException = saveException
                Messaging.ShowErrBox("Fehler beim Speichern der PDF-Datei '" & origName & "'." & vbNewLine &
                                    "Auch der Ausweichname '" & _FileName & "' konnte nicht gespeichert werden.", showException, MessageBoxButtons.OK, MessageBoxIcon.Hand)

                Exit Sub
            End If
        End If


        If My.Application.ExportAccountDebugInfo Then
            Try
                ' The dump sits next to the PDF, e.g. A.pdf gives A.DebugInfo.xml; any error while
                ' writing it is ignored.
                Dim adi As String = System.IO.Path.ChangeExtension(_FileName, ".DebugInfo.xml")
                Session.XmlDumpAccounts(adi, fa367)
            Catch ex As Exception

            End Try
        End If

        ' Opens the file with the application associated with its extension; where there is none
        ' the PDF stays written and the output goes on.
        Try
            System.Diagnostics.Process.Start(_FileName)
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Saves the class-level document; a failure is reported through the return value and
    ''' saveException instead of an exception, and saveException is left untouched on success.
    ''' </summary>
    Private Function TrySaveDocument(ByVal filename As String, ByRef saveException As Exception) As Boolean
        Try
            document.Save(filename)
            Return True
        Catch tmpex As Exception
            saveException = tmpex
            Return False
        End Try
    End Function

    ''' <summary>
    ''' The order matters: each step continues from the LinePosition and page state left by the one
    ''' before. Saving comes last, after InsertFooter has stamped the page numbers.
    ''' </summary>
    Protected Overrides Sub OnApplicationFillDocument(ByVal Docu As Document, ByVal Header As Kopfdaten, ByVal ppd As PrintPrepareDecorator, ByVal printUntil As DateTime?)

        MyBase.OnApplicationFillDocument(Docu, Header, ppd, printUntil)
        InsertHeader(Docu, Header, ppd, True)
        InsertData(Docu, Header, ppd)
        InsertFooter(Docu, Header, ppd)
        ' A cancelled output keeps its laid-out pages in memory but writes no file.
        If _Cancelled = False Then
            SaveAndOpenDocument(Docu)
        End If
    End Sub

    Protected Enum AlignEnum
        Left
        Center
        Right
    End Enum

    Protected Enum LineColorEnum
        Black
        Blue
    End Enum

    Protected FontTitle As XFont
    Protected FontHeader As XFont
    Protected FontHeader2 As XFont
    Protected FontHeader2Italic As XFont
    Protected FontHeader3Italic As XFont
    Protected FontHeader2Underlined As XFont
    Protected FontTable As XFont
    Protected FontNumbers As XFont
    Protected FontDateText As XFont
    Protected FontInterestAbsolute As XFont
    Protected FontInterestRelative As XFont
    Protected FontInterestDays As XFont
    Protected FontTableHeader As XFont
    ''' <summary>
    ''' Created at construction time, so this font does not follow NumbersFontSize.
    ''' </summary>
    Protected FontPaging As XFont = New XFont("Times New Roman", 9.75, XFontStyle.Regular)
    Protected FontFooter As XFont = FontTable
    Protected FontFooter2 As XFont = New XFont("Times New Roman", 6.5, XFontStyle.Underline)
    ''' <summary>
    ''' Far alignment puts text against the right edge of its rectangle; it is used for amounts and
    ''' page numbers.
    ''' </summary>
    Protected FormatRight As XStringFormat = New XStringFormat With {.Alignment = XStringAlignment.Far}
    Protected FormatLeft As XStringFormat = New XStringFormat With {.Alignment = XStringAlignment.Near}
    Protected FormatCenter As XStringFormat = New XStringFormat With {.Alignment = XStringAlignment.Center}
    ''' <summary>
    ''' Margins are in points; vertical positions are always drawn at MarginTop + LinePosition.
    ''' </summary>
    Protected MarginTop As Integer = 25
    Protected MarginBottom As Integer = 50
    Protected MarginLeft As Integer = 35
    Protected MarginRight As Integer = 20
    ''' <summary>
    ''' Row height in points. InsertData recomputes it for each posting from the number font size,
    ''' and TopPadding and all row rectangles depend on it.
    ''' </summary>
    Protected LineDistance As Integer = 20
    ''' <summary>
    ''' Vertical cursor in points below MarginTop; NewPage resets it to 0, and every drawing helper
    ''' advances it.
    ''' </summary>
    Protected LinePosition As Integer = 0
    ''' <summary>
    ''' Set to 1 by OutPut when left-aligned text overflows its column, which makes that cell's
    ''' rectangle one line taller so the text formatter can wrap it.
    ''' </summary>
    Protected LinePositionWrapOffset As Integer = 0
    ''' <summary>
    ''' Deepest row offset drawn on the current page; NewPage resets it to 0, and InsertFooter
    ''' treats a value above 0 as "this page has rows".
    ''' </summary>
    Protected MaxLinePosition As Integer = 0
    ''' <summary>
    ''' macht Sinn, weil im Konzept der Formatierung leicht erkannt werden kann, ob die 
    ''' </summary>
    ''' <remarks></remarks>
    Protected FooterInsertedOnCurrentPage As Boolean = False

    ''' <summary>
    ''' Current page; widths and heights of every drawing step are taken from it.
    ''' </summary>
    Protected Page As PdfPage
    ''' <summary>
    ''' One graphics object and one text formatter per page, both at index PageNumber - 1. They are
    ''' kept so InsertPageNumbers can draw on earlier pages after all pages exist.
    ''' </summary>
    Protected _gfx As New List(Of XGraphics)
    Protected _tf As New List(Of XTextFormatter)
    Protected _docu As Document

    Protected _frm As frmPrintPrepare

    ''' <summary>
    ''' Collects every page added by NewPage; TrySaveDocument writes it to disk.
    ''' </summary>
    Protected document As New PdfDocument
#Region "eigene:"
    Protected TabHeader(5) As Integer
    Protected Tab(18) As Integer
#End Region

    ''' <summary>
    ''' Converts a column's Width into points; e.g. width 2 gives 57.5 points, which becomes 58 when
    ''' _Left is advanced through CInt.
    ''' </summary>
    Protected WidthFactor As Double = 28.75
    ''' <summary>
    ''' Index into columnHeadersBuchungen of the next cell OutPut fills, with _Left as that cell's x
    ''' position. Every OutPut call advances both, even with empty text, so one call per column
    ''' keeps the cells aligned.
    ''' </summary>
    Protected _colnum As Integer
    Protected _Left As Integer
    ''' <summary>
    ''' Inset in points on both sides of a cell, so the usable text width is the column width in
    ''' points minus 6.
    ''' </summary>
    Protected CellPadding As Integer = 3
    ''' <summary>
    ''' Y position where DrawVerticalLines starts the column lines; they run down to the current
    ''' row.
    ''' </summary>
    Protected TableTop As Integer = 0

#Region "Abstracts"
    Protected MustOverride Sub InsertHeader(ByVal docu As Document, ByVal head As Kopfdaten, Optional ppd As PrintPrepareDecorator = Nothing, Optional ByVal drawColumnHeaders As Boolean = True)
    Protected MustOverride Sub InsertLine(ByVal buchung As DocServer.JournalPosting, ByVal displayInterestRateAbsolute As Boolean, Optional ByVal letzteBuchung As Boolean = False)
    ''' <summary>
    ''' InsertData forces a page break once this many postings have been written on one page.
    ''' </summary>
    Protected MustOverride ReadOnly Property MaxLinesPerPage As Integer
    ''' <summary>
    ''' InsertData draws a dotted separator after every n-th posting on a page; e.g. with 3 it comes
    ''' after the 3rd, 6th and so on.
    ''' </summary>
    Protected MustOverride ReadOnly Property groupEvery_Line As Integer

#End Region

#Region "Helper"

    ''' <summary>
    ''' Always the graphics of the most recently added page, so it is only usable after NewPage has
    ''' run at least once.
    ''' </summary>
    Protected ReadOnly Property gfx As XGraphics
        Get
            Return _gfx(PageNumber - 1)
        End Get
    End Property

    Protected ReadOnly Property tf As XTextFormatter
        Get
            Return _tf(PageNumber - 1)
        End Get
    End Property

    Protected PageNumber As Integer = 0

#Region "Rectangle"
    ''' <summary>
    ''' Draws across the full text width at the current row and moves down 1 point; the pattern
    ''' gives long dashes for BiggerLine and short dots otherwise.
    ''' </summary>
    Protected Sub InsertHorizontalDotted(Optional ByVal BiggerLine As Boolean = False)
        Dim pn As XPen
        pn = New XPen(XColors.CornflowerBlue, 1)
        pn.Width = 0.25
        pn.LineCap = XLineCap.Round
        pn.DashStyle = XDashStyle.Dash
        ' The dash pattern is set after DashStyle, so the custom pattern decides the look.
        If BiggerLine Then
            pn.DashPattern = New Double() {5, 2}
        Else
            pn.DashPattern = New Double() {1, 5}
        End If
        gfx.DrawLine(pn, MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight, MarginTop + LinePosition)
        LinePosition += 1
    End Sub

    ''' <summary>
    ''' Black draws a thin 0.25-point rule and moves down 2 points; Blue keeps the 1-point pen and
    ''' moves down only 1 point.
    ''' </summary>
    Protected Sub HorizontalLine(Optional ByVal Color As LineColorEnum = LineColorEnum.Black)
        Dim pn As XPen
        Dim OffsetAfterLine As Integer = 2
        Select Case Color
            Case LineColorEnum.Blue
                pn = New XPen(XColors.CornflowerBlue, 1)
                OffsetAfterLine = 1
            Case Else
                pn = New XPen(XColors.Black, 1)
                pn.Width = 0.25
        End Select
        pn.DashStyle = XDashStyle.Solid
        gfx.DrawLine(pn, MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight, MarginTop + LinePosition)
        LinePosition += OffsetAfterLine
    End Sub

    ''' <summary>
    ''' Draws one line per column at that column's left edge: solid 1-point at MarginLeft, dotted
    ''' for each following column, then a solid line at the right margin. Example: widths 2 and 3
    ''' put lines at x 35 and 93, plus the right edge.
    ''' </summary>
    Protected Sub DrawVerticalLines()
        Dim pn As XPen = New XPen(XColors.CornflowerBlue, 1)
        pn.Width = 0.25
        pn.DashStyle = XDashStyle.Dot
        Dim ii As Integer = 0
        Dim leftr As Integer = MarginLeft
        For Each col As baseOUT.column In columnHeadersBuchungen
            ' The dotted settings are reapplied on each pass so the solid settings of the first
            ' column do not carry over to later columns.
            pn.Width = 0.25
            pn.DashStyle = XDashStyle.Dash
            pn.LineCap = XLineCap.Round
            pn.DashPattern = New Double() {1, 5}
            ii += 1
            If ii = 1 Then
                pn.DashStyle = XDashStyle.Solid
                pn.LineCap = XLineCap.Square
                pn.Width = 1
            End If
            DrawVerticalLine(leftr, TableTop, MarginTop + LinePosition, pn)
            leftr = leftr + CInt(CType(col.Width, Double) * WidthFactor)
        Next
        pn.DashStyle = XDashStyle.Solid
        pn.LineCap = XLineCap.Square
        pn.Width = 1
        ' The closing line sits at the page's right margin rather than at the end of the last
        ' column.
        DrawVerticalLine(Page.Width.Point - MarginRight, TableTop, MarginTop + LinePosition, pn)
    End Sub

    ''' <summary>
    ''' Draws from TableTop down to bottom at a fixed x; all values are in points.
    ''' </summary>
    Private Sub DrawVerticalLine(ByVal left As Integer, ByVal top As Integer, ByVal bottom As Integer, ByVal pen As XPen)
        gfx.DrawLine(pen, left, TableTop, left, bottom)
    End Sub
#End Region

#End Region

#Region "PdfOutput"


    ''' <summary>
    ''' Must run after the last page exists so that the count in "Seite n / m" is final; it draws
    ''' through the stored graphics of each page.
    ''' </summary>
    Protected Sub InsertPageNumbers()
        Dim ii As Integer = 0
        For Each pg As PdfPage In Me.document.Pages
            ii += 1
            InsertPageNumber(pg, ii, Me.document.Pages.Count)
        Next
    End Sub
    Private Sub InsertPageNumber(pg As PdfPage, pageNumber As Integer, pageCount As Integer)

        Dim s As String = "Seite " & pageNumber & " / " & pageCount

        ' The text box starts 15 points below the bottom margin and spans the text width,
        ' right-aligned; on a portrait A4 page of 842 points it starts at y 807.
        Me._gfx(pageNumber - 1).DrawString(s, FontPaging, XBrushes.Black, New XRect(MarginLeft, pg.Height.Point - MarginBottom + 15, pg.Width.Point - MarginRight - MarginLeft, pg.Height.Point), FormatRight)

    End Sub

    ''' <summary>
    ''' Returns a 1-point top inset when rows are at least 11 points high; with InsertData's formula
    ''' LineDistance is never below 11 during the rows.
    ''' </summary>
    Private Function TopPadding() As Integer
        If LineDistance < 11 Then
            Return 0
        End If
        Return 1
    End Function

    ''' <summary>
    ''' Centered mode stacks up to three header lines, one LineDistance apart, and shows the third
    ''' only when the second is non-empty. Left mode wraps HeaderText into a box three lines high.
    ''' Neither mode advances _colnum or _Left.
    ''' </summary>
    Protected Sub OutputHeader(ByVal col As baseOUT.column, ByVal Left As Integer, Optional ByVal Center As Boolean = False)
        Try
            If Center Then
                gfx.DrawString(col.ColumnHeader1,
                            FontTableHeader, XBrushes.Black, New XRect(Left + CellPadding, (MarginTop + LinePosition), (col.Width * WidthFactor) - 2 * CellPadding, LineDistance), FormatCenter)

                If Not col.ColumnHeader2 = "" Then
                    gfx.DrawString(col.ColumnHeader2,
                                FontTableHeader, XBrushes.Black, New XRect(Left + CellPadding, (MarginTop + LinePosition) + LineDistance, (col.Width * WidthFactor) - 2 * CellPadding, LineDistance), FormatCenter)
                    If Not col.ColumnHeader3 = "" Then
                        gfx.DrawString(col.ColumnHeader3,
                                    FontTableHeader, XBrushes.Black, New XRect(Left + CellPadding, (MarginTop + LinePosition) + 2 * LineDistance, (col.Width * WidthFactor) - 2 * CellPadding, LineDistance), FormatCenter)
                    End If
                End If
            Else
                ' The text formatter wraps HeaderText within the box; a plain DrawString would
                ' not.
                tf.DrawString(col.HeaderText, FontTableHeader, XBrushes.Black, New XRect(Left + CellPadding, MarginTop + LinePosition, col.Width * WidthFactor - 2 * CellPadding, 3 * LineDistance), FormatLeft)
            End If
        Catch ex As Exception
            ' The error is shown as a message box and drawing goes on with the next header.
            MsgBox("Fehler in pdfOut.Output() bei col-header= " & col.HeaderText & ": " & vbNewLine & ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Debit selects the debit amount, otherwise the credit amount, negated. A non-zero amount is
    ''' drawn YOffset rows below the current line; LinePosition is then restored and YOffset
    ''' incremented, so the caller's next value lands one row lower. Both branches fill exactly one
    ''' column.
    ''' </summary>
    Protected Function OutPut(ByRef YOffset As Integer, ByVal Amount As EVVONEX.DocServer.AccountPostingAmounts, ByVal Brush As XBrush, ByVal fontNumbers As XFont, ByVal Debit As Boolean) As Boolean
        If Debit Then
            If Amount.Debit <> 0 Then
                Dim org As Integer = LinePosition
                LinePosition = LinePosition + (YOffset * LineDistance)
                OutPut(Display.FormatDec(Amount.Debit, False, False, Display.ShowWhatIfPositive.Plus), AlignEnum.Right, Brush, fontNumbers)
                LinePosition = org
                YOffset += 1
                Return True
            End If
            OutPut("", AlignEnum.Right)
            Return False
        Else
            If Amount.Credit <> 0 Then
                Dim org As Integer = LinePosition
                LinePosition = LinePosition + (YOffset * LineDistance)
                ' Credit is negated before formatting, and the Plus option controls how a positive
                ' result is signed.
                OutPut(Display.FormatDec(-Amount.Credit, False, False, Display.ShowWhatIfPositive.Plus), AlignEnum.Right, Brush, fontNumbers)
                LinePosition = org
                YOffset += 1
                Return True
            End If
            OutPut("", AlignEnum.Right)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Same stacking as the amount overload, for text that is already formatted; whitespace-only
    ''' text counts as empty and only advances the column.
    ''' </summary>
    Protected Function OutPut(ByRef YOffset As Integer, ByVal BetragFormatiert As String, ByVal Brush As XBrush, ByVal fontNumbers As XFont) As Boolean
        If BetragFormatiert.Trim <> "" Then
            Dim org As Integer = LinePosition
            LinePosition = LinePosition + (YOffset * LineDistance)
            OutPut(BetragFormatiert, AlignEnum.Right, Brush, fontNumbers)
            LinePosition = org
            YOffset += 1
            Return True
        End If
        OutPut("", AlignEnum.Right)
        Return False
    End Function

    ''' <summary>
    ''' Draws in the current row with no vertical offset.
    ''' </summary>
    Protected Sub OutPut(ByVal cst As String, Optional ByVal Alignment As AlignEnum = AlignEnum.Right, Optional ByVal Brush As XBrush = Nothing, Optional ByVal font As XFont = Nothing)
        OutPut(0, cst, Alignment, Brush, font)
    End Sub

    ''' <summary>
    ''' Draws one cell of the current row and always advances to the next column. Nothing-valued
    ''' Brush and font default to black and FontTable, and nothing is drawn for empty or whitespace
    ''' text. The box top is MarginTop + TopPadding + LinePosition + LineDistance × YOffset.
    ''' </summary>
    Protected Sub OutPut(ByVal YOffset As Integer, ByVal cst As String, Optional ByVal Alignment As AlignEnum = AlignEnum.Right, Optional ByVal Brush As XBrush = Nothing, Optional ByVal font As XFont = Nothing)

        Dim col As baseOUT.column = columnHeadersBuchungen(_colnum)
        If Brush Is Nothing Then Brush = XBrushes.Black
        If font Is Nothing Then font = FontTable

        If Not cst Is Nothing AndAlso cst.Trim <> "" Then
            Try
                Dim ts As XStringFormat
                ' Example: width 2 gives 2 × 28.75 − 6 = 51.5 points of text width.
                Dim colWidth As Double = (CType(col.Width, Double) * WidthFactor) - (2 * CellPadding)
                Select Case Alignment
                    Case AlignEnum.Left
                        Dim TestText As XSize = gfx.MeasureString(cst, font)
                        ' The first column never triggers the extra line; the 0.2-point tolerance
                        ' keeps text that only just fits on one line.
                        If (_colnum > 0) AndAlso (TestText.Width > (colWidth) + 0.2) Then
                            LinePositionWrapOffset = 1
                        End If
                        ts = FormatLeft
                        ' With the wrap offset set, the box is two LineDistance high minus the top
                        ' padding, which gives the formatter room for a second line.
                        tf.DrawString(cst, font, Brush, New XRect(_Left + CellPadding, MarginTop + TopPadding() + LinePosition + (LineDistance * YOffset), colWidth, ((1 + LinePositionWrapOffset) * LineDistance) - TopPadding), ts)
                    Case AlignEnum.Right
                        ts = FormatRight
                        gfx.DrawString(cst, font, Brush, New XRect(_Left + CellPadding, MarginTop + TopPadding() + LinePosition + (LineDistance * YOffset), colWidth, (LineDistance - TopPadding())), ts)
                    Case Else
                        ts = New XStringFormat
                        ts.Alignment = PdfSharp.Drawing.XStringAlignment.Center
                        gfx.DrawString(cst, font, Brush, New XRect(_Left + CellPadding, MarginTop + TopPadding() + LinePosition + (LineDistance * YOffset), colWidth, (LineDistance - TopPadding())), ts)
                End Select
                ' Example: LinePosition 100, YOffset 2 and LineDistance 12 raise MaxLinePosition
                ' to at least 124.
                MaxLinePosition = Math.Max(LinePosition + (LineDistance * YOffset), MaxLinePosition)
            Catch ex As Exception
                MsgBox("Fehler in pdfOut.Output() bei cst= " & cst & ": " & vbNewLine & ex.Message)
            End Try
        End If
        ' Advanced even when nothing was drawn or drawing failed, so following cells stay under
        ' their own headers.
        _colnum += 1
        _Left += CInt(CType(col.Width, Double) * WidthFactor)
    End Sub

#Region "Einfügungen unten"
    ''' <summary>
    ''' Für die Einfügungen vor den Summen kann ein eigener Text eingefügt werden
    ''' </summary>
    ''' <param name="docu"></param>
    ''' <param name="head"></param>
    ''' <param name="text"></param>
    ''' <remarks></remarks>
    Protected Sub TextEinfügen(ByVal docu As Document, ByVal head As Kopfdaten, ByVal text As String)
        ' Moves down one 11-point line, may break the page, then draws the text in an
        ' 11-point-high box across the text width and moves down one more line.
        Dim LineHeight As Integer = 11
        docu.SumOverall()
        LinePosition += LineHeight
        CheckPageFooterReached(docu, head)
        tf.DrawString(text, FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginRight - MarginLeft, LineHeight), FormatLeft)
        LinePosition += LineHeight
    End Sub
    ''' <summary>
    ''' The label goes into a 100-point box at the left margin and the total, right-aligned and
    ''' underlined, into the next 100-point box, ending 200 points from the margin.
    ''' </summary>
    Protected Sub ZuZahlenderBetragEinfuegen(ByVal docu As Document, ByVal head As Kopfdaten)
        Dim LeftIndent As Integer = 100         ' Zwischenraum
        Dim ValueDisplayWidth As Integer = 100  ' andere Breite für Beschriftung und Wert
        Dim LineHeight As Integer = 11               ' für die Höhe einer Zeile
        Dim Betrag As Decimal = docu.SumOverall()
        LinePosition += LineHeight
        CheckPageFooterReached(docu, head)
        tf.DrawString("Zu zahlender Betrag: ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
        ' The total comes from docu.SumOverall, formatted with no sign for positive values.
        gfx.DrawString(Display.FormatDec(Betrag, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2Underlined, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
        LinePosition += LineHeight
    End Sub

    ''' <summary>
    ''' Returns without drawing and without adding space when the daily interest is zero.
    ''' </summary>
    Protected Sub BeiVerspäteterZahlung(ByVal docu As Document, ByVal head As Kopfdaten)
        Dim ZinssatzProTag As Decimal = docu.AccountManager.DailyInterest()
        If ZinssatzProTag = 0 Then Exit Sub
        Dim LineHeight As Integer = 11               ' für die Höhe einer Zeile

        Dim SummeZahlungen As Decimal = docu.SumOfPayments()

        CheckPageFooterReached(docu, head)
        tf.DrawString("Bei verspäteter Zahlung fallen pro Tag " & Display.FormatDec(ZinssatzProTag, True, False, Display.ShowWhatIfPositive.None) & " € Zinsen an.", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, Page.Width.Point - MarginLeft - MarginRight, LineHeight), FormatLeft)
        LinePosition += LineHeight
    End Sub




#End Region
#End Region

#Region "PdfData"
    ''' <summary>
    ''' Y position of the footer paragraph; e.g. A4 height 842 − 50 − 12 + 5 = 785 with LineDistance
    ''' 12.
    ''' </summary>
    Protected Function StartPageFooterLinePosition() As XUnit
        Return Page.Height.Point - MarginBottom - LineDistance + 5
    End Function
    ''' <summary>
    ''' Compares LinePosition directly against the page height minus three lines, without adding
    ''' MarginTop.
    ''' </summary>
    Protected Sub CheckNewPage(ByVal docu As Document, ByVal head As Kopfdaten, ByVal ppd As PrintPrepareDecorator)
        If LinePosition >= (Page.Height.Point - (3 * LineDistance)) Then
            InsertPageFooter(docu, True)
            InsertHeader(docu, head, ppd, True)
        End If
    End Sub

    ''' <summary>
    ''' True when the current row plus MarginTop, two lines and 5 points reaches the footer start.
    ''' </summary>
    Protected Function CheckPageFooterReachedInLine(ByVal docu As Document, ByVal head As Kopfdaten) As Boolean
        Dim actualRowLine As Integer = LinePosition

        Dim offset As Integer = MarginTop + (LineDistance * 2) + 5
        ' Example: A4 with LineDistance 12 gives 785 as footer start and 54 as offset, so a break
        ' is due from LinePosition 731 on.
        If actualRowLine + offset >= StartPageFooterLinePosition.Value Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Used between the closing blocks: the footer goes on without the table frame, and the header
    ''' follows without column headers.
    ''' </summary>
    Protected Sub CheckPageFooterReached(ByVal docu As Document, ByVal head As Kopfdaten)
        If CheckPageFooterReachedInLine(docu, head) Then
            InsertPageFooter(docu, False)
            InsertHeader(docu, head, _ppd, False)
        End If
    End Sub

    ''' <summary>
    ''' Writes one row per posting through the subclass's InsertLine, breaking pages by row count or
    ''' by nearness to the footer.
    ''' </summary>
    Protected Sub InsertData(ByVal docu As Document, ByVal head As Kopfdaten, ByVal ppd As PrintPrepareDecorator)
        Dim BuchungCount As Integer = 0
        Dim DisplayInterestRateAbsolute As Boolean = ppd.radZinsAbsolut.Checked
        For Each buchung As DocServer.JournalPosting In docu.Postings

            ' Example: a number font of 10 is capped at 8.5, giving 12.5, which the Integer
            ' assignment rounds to 12; a font of 6 is raised to 7, giving 11.
            LineDistance = Math.Max(7, MyNumberFontSize()) + 4
            ' The last posting is recognised by reference, so InsertLine gets True only for the
            ' final item of Postings.
            InsertLine(buchung, DisplayInterestRateAbsolute, buchung Is docu.Postings(docu.Postings.Count - 1))

            BuchungCount += 1
            ' The counter is reset after a break, so MaxLinesPerPage counts per page.
            If BuchungCount = MaxLinesPerPage OrElse
                    CheckPageFooterReachedInLine(docu, head) Then

                InsertPageFooter(docu, True)
                InsertHeader(docu, head, ppd, True)
                BuchungCount = 0
            Else
                ' kein Seitenwechsel
                If (BuchungCount / groupEvery_Line) = Int(BuchungCount / groupEvery_Line) Then
                    If buchung IsNot docu.Postings(docu.Postings.Count - 1) Then
                        InsertHorizontalDotted()
                    End If
                End If
            End If

        Next

    End Sub

    ''' <summary>
    ''' Closes the table and appends the optional blocks chosen in the print dialog, in a fixed
    ''' order: delayed-payment note, extra text, sums, amount due, transfer text, further text. It
    ''' then stamps the page numbers and makes sure the last page has a footer.
    ''' </summary>
    Private Sub InsertFooter(ByVal docu As Document, ByVal head As Kopfdaten, ByVal ppd As PrintPrepareDecorator)

        Try
            Dim linesPerPage As Integer = MaxLinesPerPage
            ' The closing frame is drawn only when the current page has rows and no footer yet.
            ' An empty Journal draws no rows, so no frame is drawn.
            If MaxLinePosition > 0 AndAlso Not FooterInsertedOnCurrentPage Then
                InsertPageFooter(docu)
            End If
            ' Leaves a 10-point gap between the table and the first closing block.
            LinePosition += 10

            ' bei verspäteter Zahlung
            If ppd.chkDelayedPayment.Checked Then
                Try
                    BeiVerspäteterZahlung(docu, head)
                Catch ex As Exception
                    Toolbox.Messaging.ShowError("Fehler beim Einfügen 'bei verspäteter Zahlung': ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If
            If ppd.chkZusatztext.Checked Then
                Try
                    TextEinfügen(docu, head, ppd.txtZusatztext.Text)
                Catch ex As Exception
                    Toolbox.Messaging.ShowError("Fehler beim Einfügen des Zusatztextes: ", "Es ist ein Fehler aufgetreten", ex, "")

                End Try
            End If

            ' Adds one row height of space before the sums.
            LinePosition += LineDistance

            If ppd.chkSums.Checked Then
                Try
                    SummenEinfuegen(docu, head)
                Catch ex As Exception
                    Toolbox.Messaging.ShowError("Fehler beim Einfügen der Summen: ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try

            End If

            If ppd.chkZuZahlenderBetrag.Checked Then
                ZuZahlenderBetragEinfuegen(docu, head)
            End If

            ' The transfer block is drawn when either bank-data checkbox is both checked and
            ' enabled; And and Or here evaluate both sides.
            If (ppd.chkRaBankdaten.Checked And ppd.chkRaBankdaten.Enabled) Or
               (ppd.chkGlaeubigerBankdaten.Checked And ppd.chkGlaeubigerBankdaten.Enabled) Then
                UeberweisungEinfuegen(docu, head, ppd)
            End If

            If ppd.chkWeitererText.Checked Then
                Try
                    TextEinfügen(docu, head, ppd.txtWeitererText.Text)
                Catch ex As Exception
                    Toolbox.Messaging.ShowError("Fehler beim Einfügen des weiteren Textes: ", "Es ist ein Fehler aufgetreten", ex, "")
                End Try
            End If

            ' Runs after all closing blocks because CheckPageFooterReached may still add pages
            ' while they are drawn.
            InsertPageNumbers()

            ' The page the closing blocks end on gets the footer paragraph, without a frame,
            ' unless it already has one.
            If Not FooterInsertedOnCurrentPage Then
                InsertPageFooter(docu, False)

            End If

        Catch ex As Exception
            Dim s As String = ex.Message
            If ex.InnerException IsNot Nothing Then
                s = s & vbCrLf & ex.InnerException.Message
            End If
            MsgBox("Fehler: " & vbCrLf & s)
        End Try
    End Sub

    ''' <summary>
    ''' Draws the transfer text and the creditor's account data as one paragraph, only when both
    ''' strings are non-blank. LeftIndent holds the full text width, which the wrap estimate divides
    ''' by.
    ''' </summary>
    Public Overridable Sub UeberweisungEinfuegen(ByVal docu As Document, ByVal head As Kopfdaten, ByVal ppd As PrintPrepareDecorator)
        Dim LeftIndent As Integer = CInt(Page.Width.Point - MarginLeft - MarginRight)     ' Zwischenraum
        Dim LineHeight As Integer = 11               ' für die Höhe einer Zeile
        Dim s As String = Actions.Ueberweisung_Text(docu, head)
        Dim s2 As String = Actions.KontodatenPrint(head.Gläubiger)
        If Trim(s) <> "" AndAlso Trim(s2) <> "" Then
            LinePosition += LineHeight
            CheckPageFooterReached(docu, head)
            Dim txt As String = s & " " & s2 & "."
            ' Example: a text measuring 1050 points on an A4 portrait page (540-point text width)
            ' gives 2 lines, so a 22-point-high box.
            Dim lines As Integer = Math.Max(1, CInt(Math.Ceiling(gfx.MeasureString(txt, FontHeader2).Width / LeftIndent)))
            tf.DrawString(txt, FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, lines * LineHeight), FormatLeft)
            LinePosition += lines * LineHeight
        End If
    End Sub

    ''' <summary>
    ''' With drawListFrame, the column lines and a blue rule close the table at the current row
    ''' first. The footer paragraph and the link line are then drawn below the rows, and the page is
    ''' marked as having its footer.
    ''' </summary>
    Protected Sub InsertPageFooter(ByVal fa367 As Document, Optional ByVal drawListFrame As Boolean = True)
        If drawListFrame Then
            DrawVerticalLines()
            HorizontalLine(LineColorEnum.Blue)
        End If
        Dim posY As Integer = Page.Height.Point - MarginBottom - 15

        Dim Par14 As String = "* § 367 [Anrechnung auf Zinsen und Kosten] (1) Hat der Schuldner außer der Hauptleistung Zinsen und Kosten zu entrichten, so wird eine zur Tilgung der ganzen Schuld nicht ausreichende Leistung zunächst auf die Kosten, dann auf die Zinsen und zuletzt auf die Hauptleistung angerechnet. (2) Bestimmt der Schuldner eine andere Anrechnung, so kann der Gläubiger die Annahme der Leistung ablehnen."
        ' The box is 100 points narrower than the text width and two row heights high.
        tf.DrawString(Par14, FontFooter, XBrushes.Black, New XRect(MarginLeft, StartPageFooterLinePosition, Page.Width.Point - MarginRight - MarginLeft - 100, 2 * LineDistance), FormatLeft)

        ' With RemoveLink set, an empty string is drawn in place of the link line.
        If My.Settings.RemoveLink Then
            tf.DrawString("", FontFooter2, XBrushes.DarkBlue, New XRect(MarginLeft, Page.Height.Point - MarginBottom + 15, Page.Width.Point - MarginRight - MarginLeft - 100, 2 * LineDistance), FormatLeft)

        Else
            tf.DrawString(_PdfLinkFa367Homepage, FontFooter2, XBrushes.DarkBlue, New XRect(MarginLeft, Page.Height.Point - MarginBottom + 15, Page.Width.Point - MarginRight - MarginLeft - 100, 2 * LineDistance), FormatLeft)
        End If
        FooterInsertedOnCurrentPage = True
    End Sub

    ''' <summary>
    ''' Caps the number font size at 8.5 so rows stay compact.
    ''' </summary>
    Protected Function MyNumberFontSize() As Double
        Return Math.Min(NumbersFontSize, 8.5)
    End Function
    ''' <summary>
    ''' Draws labelled totals one per 11-point row, checking for a page break before each row.
    ''' Labels go into a 100-point box and amounts are right-aligned in the next 100 points.
    ''' </summary>
    Private Sub SummenEinfuegen(ByVal docu As Document, ByVal head As Kopfdaten)
        Dim LeftIndent As Integer = 100         ' Zwischenraum
        Dim ValueDisplayWidth As Integer = 100  ' andere Breite für Beschriftung und Wert
        Dim LineHeight As Integer = 11               ' für die Höhe einer Zeile

        Dim SummeZahlungen As Decimal = docu.SumOfPayments()
        CheckPageFooterReached(docu, head)
        tf.DrawString("Summe Zahlungen: ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
        gfx.DrawString(Display.FormatDec(SummeZahlungen, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
        LinePosition += LineHeight

        CheckPageFooterReached(docu, head)
        tf.DrawString("Summe Forderungen: ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfDebits, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
        LinePosition += LineHeight

        CheckPageFooterReached(docu, head)
        tf.DrawString("Summe Kosten:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfCosts, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
        LinePosition += LineHeight

        CheckPageFooterReached(docu, head)
        tf.DrawString("Summe Zinsen:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
        gfx.DrawString(Display.FormatDec(docu.SumOfInterests, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
        LinePosition += LineHeight

        ' Total credit of all accounts minus the payments; e.g. 1500 credit and 1000 payments show
        ' 500, and a zero difference hides the row.
        Dim titulierteKosten As Decimal = docu.AccountManager.Sum(AccountGroup.AccountGroupEnum.All, False).Credit - SummeZahlungen
        If titulierteKosten <> 0 Then
            CheckPageFooterReached(docu, head)
            tf.DrawString("Davon tituliert:      ", FontHeader2, XBrushes.Black, New XRect(MarginLeft, MarginTop + LinePosition, LeftIndent, LineHeight), FormatLeft)
            gfx.DrawString(Display.FormatDec(titulierteKosten, True, False, Display.ShowWhatIfPositive.None) & " €", FontHeader2, XBrushes.Black, New XRect(MarginLeft + LeftIndent, MarginTop + LinePosition, ValueDisplayWidth, LineHeight), FormatRight)
            LinePosition += LineHeight
        End If
    End Sub

    ''' <summary>
    ''' Adds an A4 page in the given orientation. The cached logo is preferred, and otherwise
    ''' the file name is loaded once and reused. Logo errors are swallowed so page creation
    ''' continues.
    ''' </summary>
    Protected Sub NewPage(ByVal orientation As PageOrientation)

        ' PageNumber is raised before the graphics are added at the end, so index PageNumber − 1
        ' points to this page's entries.
        PageNumber += 1
        Page = document.AddPage()
        Page.Size = PageSize.A4
        Page.Orientation = orientation

        Dim gr = XGraphics.FromPdfPage(Page)
        Dim Logo As XImage = Nothing
        ' The cached bitmap is encoded to PNG again on every page to make a new XImage; the
        ' file-name fallback loads once and keeps one XImage.
        If _UseLogo = True And Not _LogoFile Is Nothing Then
            Dim ms As New System.IO.MemoryStream()
            _LogoFile.Save(ms, System.Drawing.Imaging.ImageFormat.Png)
            Logo = XImage.FromStream(ms)
        ElseIf _LogoFilename <> "" And System.IO.File.Exists(_LogoFilename) Then
            Try
                If _LogoFromFilename Is Nothing Then
                    _LogoFromFilename = PdfSharp.Drawing.XImage.FromFile(_LogoFilename)
                End If
                Logo = _LogoFromFilename
            Catch ex As Exception

            End Try
        End If
        If Not Logo Is Nothing Then
            Try
                ' Set to the whole page on each page that gets a logo.
                _pageRect = New XRect(0, 0, Page.Width, Page.Height)

                Dim _sizeX As Double
                Dim _sizeY As Double
                ' LogoSize100 draws the image at its own size; otherwise the configured width and
                ' height in points are used.
                If My.Settings.LogoSize100 Then
                    _sizeX = Logo.Size.Width
                    _sizeY = Logo.Size.Height
                Else
                    _sizeX = My.Settings.LogoSizeX
                    _sizeY = My.Settings.LogoSizeY
                End If
                ' Positions 0 to 3 put the logo top left, top right, bottom right and bottom left,
                ' offset by the configured distances; any other value keeps the previous
                ' _destRect. Example: position 1 with width 595, distance 20 and size 100 gives x
                ' 475.
                Select Case My.Settings.LogoPosition
                    Case 0 ' links oben
                        _destRect = New XRect(My.Settings.LogoDistanceX, My.Settings.LogoDistanceY, _sizeX, _sizeY)
                    Case 1
                        ' rechts oben
                        _destRect = New XRect(CInt(Page.Width.Point - My.Settings.LogoDistanceX - _sizeX), My.Settings.LogoDistanceY, _sizeX, _sizeY)
                    Case 2
                        ' rechts unten
                        _destRect = New XRect(CInt(Page.Width.Point - My.Settings.LogoDistanceX - _sizeX), Page.Height.Point - My.Settings.LogoDistanceY - _sizeY, _sizeX, _sizeY)
                    Case 3
                        _destRect = New XRect(My.Settings.LogoDistanceX, Page.Height.Point - My.Settings.LogoDistanceY - _sizeY, _sizeX, _sizeY)
                End Select
                ' The source rectangle is the whole image, so the full logo is scaled into
                ' _destRect.
                _LogoRect = New XRect(0, 0, Logo.Size.Width, Logo.Size.Height)
                gr.DrawImage(Logo, _destRect, _LogoRect, XGraphicsUnit.Point)
            Catch ex As Exception

            End Try
        End If
        ' Cursors restart at the top of the new page; the graphics are stored after the logo, so
        ' later text draws over it.
        LinePosition = 0
        MaxLinePosition = 0
        Me._gfx.Add(gr)

        Dim textFormatter = New XTextFormatter(gr)
        Me._tf.Add(textFormatter)
        textFormatter.Alignment = XParagraphAlignment.Left
        FooterInsertedOnCurrentPage = False
    End Sub
#End Region
End Class
