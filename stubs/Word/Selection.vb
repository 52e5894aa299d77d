' Stand-in for Microsoft Word's interop assembly (Word is a host program that can't be had here),
' written from the project's callers. The selection works on the active document's current cell:
' wdCell moves (and MoveDown by wdLine) step cells, other units stay in the cell; formatting is
' only stored.

Namespace Microsoft.Office.Interop.Word

    ''' <summary>
    ''' Moves step through the active document's stored cells, and only for cell units (and for
    ''' lines in MoveDown); in Word, other units such as characters and words also move the
    ''' selection. Extend is ignored here, where in Word it extends the selection.
    ''' </summary>
    Public Class Selection
        Private ReadOnly _app As Application

        Friend Sub New(app As Application)
            _app = app
        End Sub

        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property ParagraphFormat As New ParagraphFormat()
        Public ReadOnly Property Rows As New Rows()
        Public ReadOnly Property Fields As New Fields()

        Private ReadOnly Property Doc As Document
            Get
                If _app.ActiveDocument Is Nothing Then Throw New Global.System.Runtime.InteropServices.COMException("No document is open.")
                Return _app.ActiveDocument
            End Get
        End Property

        Public ReadOnly Property Range As Range
            Get
                Return New Range(Doc, Doc.Position)
            End Get
        End Property

        Public ReadOnly Property Text As String
            Get
                Return Range.Text
            End Get
        End Property

        Public Sub TypeText(Text As String)
            Doc.Append(Text)
        End Sub

        Private Function Move(steps As Integer, cellMove As Boolean) As Integer
            If Not cellMove Then Return 0
            Doc.Position += steps
            Return Global.System.Math.Abs(steps)
        End Function

        Public Function MoveRight(Optional Unit As Object = Nothing, Optional Count As Object = 1, Optional Extend As Object = Nothing) As Integer
            Return Move(CInt(Count), Unit IsNot Nothing AndAlso CInt(Unit) = WdUnits.wdCell)
        End Function

        Public Function MoveLeft(Optional Unit As Object = Nothing, Optional Count As Object = 1, Optional Extend As Object = Nothing) As Integer
            Return Move(-CInt(Count), Unit IsNot Nothing AndAlso CInt(Unit) = WdUnits.wdCell)
        End Function

        Public Function MoveDown(Optional Unit As Object = Nothing, Optional Count As Object = 1, Optional Extend As Object = Nothing) As Integer
            Return Move(CInt(Count), Unit IsNot Nothing AndAlso (CInt(Unit) = WdUnits.wdCell OrElse CInt(Unit) = WdUnits.wdLine))
        End Function

        ''' <summary>Only bookmarks: the selection goes to the bookmark's cell; a missing name throws.</summary>
        Public Function [GoTo](Optional What As Object = Nothing, Optional Which As Object = Nothing, Optional Count As Object = Nothing, Optional Name As Object = Nothing) As Range
            Dim d As Document = Doc
            ' Any GoTo target other than a bookmark leaves the selection where it is in this stub,
            ' while Word moves to that target.
            If What IsNot Nothing AndAlso CInt(What) = WdGoToItem.wdGoToBookmark Then
                Dim bm As Bookmark = d.Bookmarks.Find(CStr(Name))
                If bm Is Nothing Then Throw New Global.System.Runtime.InteropServices.COMException("The bookmark does not exist: " & CStr(Name))
                d.Position = bm.Cell
            End If
            Return Range
        End Function
    End Class

    ''' <summary>Bold, Italic and StrikeThrough hold 0 or -1 (True); wdToggle flips them.</summary>
    Public Class Font
        Private _bold, _italic, _strike As Integer

        Private Shared Function Apply(current As Integer, value As Integer) As Integer
            If value = WdConstants.wdToggle Then Return If(current = 0, -1, 0)
            Return If(value = 0, 0, -1)
        End Function

        Public Property Bold As Integer
            Get
                Return _bold
            End Get
            Set(value As Integer)
                _bold = Apply(_bold, value)
            End Set
        End Property

        Public Property Italic As Integer
            Get
                Return _italic
            End Get
            Set(value As Integer)
                _italic = Apply(_italic, value)
            End Set
        End Property

        Public Property StrikeThrough As Integer
            Get
                Return _strike
            End Get
            Set(value As Integer)
                _strike = Apply(_strike, value)
            End Set
        End Property

        Public Property Color As WdColor = WdColor.wdColorAutomatic
    End Class

    Public Class ParagraphFormat
        Public Property Alignment As WdParagraphAlignment
    End Class

    Public Class Rows
        ''' <summary>
        ''' Selects nothing in this stub; in Word it selects the table rows of the selection.
        ''' </summary>
        Public Sub [Select]()
        End Sub
    End Class

    Public Class Fields
        ''' <summary>
        ''' Updates no field and always returns 0; in Word, 0 means only that no field failed to
        ''' update.
        ''' </summary>
        Public Function Update() As Integer
            Return 0
        End Function
    End Class

End Namespace
