''' <summary>
''' Wraps Word automation for code that fills tables: the helpers type text at the current Selection
''' of a document's Application, and the cell helpers then move the cursor by cell or by line, so
''' that successive calls fill a table one cell after another. All state lives in Word's Selection.
''' Each helper expects the cursor to be where the text should go, and the order in which the caller
''' makes the calls sets the layout. Other helpers use Word's late-bound WordBasic object to switch
''' auto macros, page layout view and footer view, and to bring Word's window to the front.
''' </summary>
Public Class cWinwordWordBasic

    ''' <summary>
    ''' Commands ViewFooter Only
    ''' zwischen 28,8 (ViewFooterOnly)
    ''' und 36 (EndOfDocument))
    ''' </summary>
    ''' <remarks></remarks>
    Private _pt As Single = 28.835

#Region "Zur Sicherheit vor Viren! "

    ''' <summary>
    ''' Passes 1 to WordBasic.DisableAutoMacros when Switch is True and 0 otherwise. Any exception
    ''' is caught and discarded, so the caller gets no sign that the call failed.
    ''' </summary>
    Public Shared Sub DisableAutoMacros(Application As Microsoft.Office.Interop.Word.Application, Switch As Boolean)
        Try
            With Application.WordBasic
                If Switch = True Then
                    .DisableAutoMacros(1)
                Else
                    .DisableAutoMacros(0)
                End If
            End With
        Catch ex As Exception

        End Try
    End Sub

#End Region
#Region "Ansicht"

    ''' <summary>
    ''' WordBasic returns an Object, so main.AnsichtSeitenlayout is bound at run time, and a member
    ''' that does not exist fails only when this runs.
    ''' </summary>
    Public Shared Sub AnsichtSeitenlayout(application As Microsoft.Office.Interop.Word.Application)
        With application
            .WordBasic.main.AnsichtSeitenlayout()
        End With
    End Sub

#End Region
#Region "Format"

    Private Sub ColorBlack(cDoc As Microsoft.Office.Interop.Word.Document)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word

            ' The selection is widened to whole table rows first, so the colour and font settings
            ' apply to every cell in those rows.
            .Selection.Rows.Select()
            .Selection.Font.Color = CType(-587137025, Microsoft.Office.Interop.Word.WdColor)
            .Selection.Font.Italic = 0
            .Selection.Font.Bold = 1

        End With

    End Sub

    Private Sub ColorBlue(cDoc As Microsoft.Office.Interop.Word.Document)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word

            .Selection.Rows.Select()
            ' Mirrors ColorBlack on the same rows, but with italic on and bold off.
            .Selection.Font.Color = CType(-738148353, Microsoft.Office.Interop.Word.WdColor)
            .Selection.Font.Italic = 1
            .Selection.Font.Bold = 0

        End With

    End Sub

    Public Shared Sub TextEinfügen(cDoc As Microsoft.Office.Interop.Word.Document, s As String, Bold As Boolean)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            ' Bold is switched on only for this text and switched off again afterwards. When Bold
            ' is False, the existing bold state is left as it is.
            If Bold Then
                .Selection.Font.Bold = 1
            End If
            .Selection.TypeText(s)
            If Bold Then
                .Selection.Font.Bold = 0
            End If
        End With

        Word = Nothing
    End Sub

    Public Shared Sub InZelleRechts(cDoc As Microsoft.Office.Interop.Word.Document, s As String)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            ' The text is typed before the move, so the cursor ends up in the next cell, ready for
            ' the next call.
            .Selection.TypeText(s)
            .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
        End With
    End Sub
    Public Shared Sub InnächsterZelle(cDoc As Microsoft.Office.Interop.Word.Document, s As String)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            ' Moves first and types after, which is the reverse order of InZelleRechts, so the
            ' cursor stays in the cell that was just filled.
            .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
            .Selection.TypeText(s)
        End With
    End Sub
    Public Shared Sub InZelleLinks(cDoc As Microsoft.Office.Interop.Word.Document, s As String)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            .Selection.TypeText(s)
            ' The alignment is set after typing but before the move, so it applies to the
            ' paragraph in the cell that was just filled.
            .Selection.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphLeft
            .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
        End With
    End Sub
    Public Shared Sub InZelleRechtsRechts(cDoc As Microsoft.Office.Interop.Word.Document, s As String)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            .Selection.TypeText(s)
            .Selection.ParagraphFormat.Alignment = Microsoft.Office.Interop.Word.WdParagraphAlignment.wdAlignParagraphRight
            .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
        End With
    End Sub
    Public Shared Sub AddBookmark(cDoc As Microsoft.Office.Interop.Word.Document, Titel As String)

        cDoc.Bookmarks.Add(Titel)

    End Sub
    Public Shared Sub InZelleDown(cDoc As Microsoft.Office.Interop.Word.Document, s As String)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            .Selection.TypeText(s)
            ' Moves down one line instead of one cell, so it can stack values inside a cell or
            ' step to the row below.
            .Selection.MoveDown(Microsoft.Office.Interop.Word.WdUnits.wdLine)
        End With
    End Sub
    Public Shared Sub JaNein_Einfügen(cDoc As Microsoft.Office.Interop.Word.Document, Value As Boolean)

        Dim Word As Microsoft.Office.Interop.Word.Application
        Word = cDoc.Application
        With Word
            If Value Then
                ' wdToggle flips the current state. If bold or italic is already on, "Ja" comes
                ' out plain instead of emphasised.
                .Selection.Font.Italic = Microsoft.Office.Interop.Word.WdConstants.wdToggle
                .Selection.Font.Bold = Microsoft.Office.Interop.Word.WdConstants.wdToggle
                .Selection.TypeText("Ja")
                .Selection.Font.Bold = 0
                .Selection.Font.Italic = 0
                .Selection.Font.StrikeThrough = Microsoft.Office.Interop.Word.WdConstants.wdToggle
                ' vbVerticalTab types a manual line break, so "Nein" goes on its own line in the
                ' same cell. Strikethrough is toggled around it and then restored.
                .Selection.TypeText(vbVerticalTab & "Nein")
                .Selection.Font.StrikeThrough = Microsoft.Office.Interop.Word.WdConstants.wdToggle
                .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
            Else
                'change Originaltext:
                .Selection.Font.Italic = 0
                ' This branch does not touch strikethrough, so both words keep whatever
                ' strikethrough state the selection has.
                .Selection.Font.Bold = 0
                .Selection.TypeText("Ja")
                .Selection.TypeText(vbVerticalTab & "Nein")
                .Selection.MoveRight(Microsoft.Office.Interop.Word.WdUnits.wdCell)
            End If
        End With

        Word = Nothing
    End Sub
#End Region


    Public Shared Sub ViewFooterOnly()
        WordApp.Application.WordBasic.ViewFooterOnly()

    End Sub

    Public Shared Sub ActivateWord()
        Dim proc As Process


        ' A minimized window is restored first, because activating it alone would leave it
        ' minimized.
        If WordApp.Application.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateMinimize Then
            WordApp.Application.WindowState = Microsoft.Office.Interop.Word.WdWindowState.wdWindowStateNormal
        End If

        ' Every process named Winword is activated in turn, and a failure for one process is
        ' ignored so that the loop goes on. With several instances, the last one activated
        ' successfully ends up in front.
        For Each proc In Process.GetProcessesByName("Winword")
            Try
                AppActivate(proc.Id)
            Catch ex As Exception

            End Try
        Next
    End Sub
End Class
