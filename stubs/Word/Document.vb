' Stand-in for Microsoft Word's interop assembly (Word is a host program that can't be had here),
' written from the project's callers. A document is an in-memory list of cells: text typed through
' Selection.TypeText goes into the current cell, wdCell/wdLine moves step from cell to cell, and
' bookmarks remember a cell, variables hold what Variables.Add stored. Open reads no file.
Imports System.Collections
Imports System.Collections.Generic

Namespace Microsoft.Office.Interop.Word

    Public Class Documents
        Private ReadOnly _app As Application
        Private ReadOnly _list As New List(Of Document)
        Friend Active As Document

        Friend Sub New(app As Application)
            _app = app
        End Sub

        ''' <summary>Opening a path that is already open returns that document, as Word does.</summary>
        Public Function Open(FileName As Object) As Document
            Dim path As String = CStr(FileName)
            Dim doc As Document = _list.Find(Function(d) String.Equals(d.FullName, path, Global.System.StringComparison.OrdinalIgnoreCase))
            If doc Is Nothing Then
                doc = New Document(_app, path)
                _list.Add(doc)
            End If
            Active = doc
            Return doc
        End Function

        ''' <summary>A new empty document ("DokumentN"), which becomes the active one.</summary>
        Public Function Add() As Document
            Dim doc As New Document(_app, "Dokument" & (_list.Count + 1))
            _list.Add(doc)
            Active = doc
            Return doc
        End Function

        Friend Sub Remove(doc As Document)
            _list.Remove(doc)
            If Active Is doc Then Active = If(_list.Count > 0, _list(_list.Count - 1), Nothing)
        End Sub

        Friend Sub CloseAll()
            _list.Clear()
            Active = Nothing
        End Sub
    End Class

    Public Interface _Document
        Sub Close(Optional SaveChanges As Object = Nothing)
    End Interface

    Public Class Document
        Implements _Document

        Friend ReadOnly Cells As New List(Of String)
        Friend Position As Integer

        Friend Sub New(app As Application, fullName As String)
            Me.Application = app
            Me.FullName = fullName
            Bookmarks = New Bookmarks(Me)
            Variables = New Variables()
        End Sub

        Public ReadOnly Property Application As Application
        Public ReadOnly Property FullName As String
        Public ReadOnly Property Bookmarks As Bookmarks
        Public ReadOnly Property Variables As Variables

        Public Sub Close(Optional SaveChanges As Object = Nothing) Implements _Document.Close
            Application.Documents.Remove(Me)
        End Sub

        Friend Function CellText(index As Integer) As String
            Return If(index >= 0 AndAlso index < Cells.Count, Cells(index), "")
        End Function

        ''' <summary>Cells before the first one (reached by moving left) read empty and are made when typed into.</summary>
        Friend Sub Append(text As String)
            If Position < 0 Then
                Cells.InsertRange(0, Global.System.Linq.Enumerable.Repeat("", -Position))
                For Each bm As Bookmark In Bookmarks
                    bm.Cell -= Position
                Next
                Position = 0
            End If
            While Cells.Count <= Position
                Cells.Add("")
            End While
            Cells(Position) &= text
        End Sub
    End Class

    Public Class Range
        Private ReadOnly _doc As Document
        Friend ReadOnly Cell As Integer

        Friend Sub New(doc As Document, cell As Integer)
            _doc = doc
            Me.Cell = cell
        End Sub

        Public ReadOnly Property Text As String
            Get
                Return _doc.CellText(Cell)
            End Get
        End Property
    End Class

    Public Class Bookmark
        Friend Sub New(name As String, cell As Integer)
            Me.Name = name
            Me.Cell = cell
        End Sub
        Public ReadOnly Property Name As String
        Friend Cell As Integer
    End Class

    ''' <summary>Bookmark names compare without regard to case, as in Word.</summary>
    Public Class Bookmarks
        Implements IEnumerable

        Private ReadOnly _doc As Document
        Private ReadOnly _list As New List(Of Bookmark)

        Friend Sub New(doc As Document)
            _doc = doc
        End Sub

        Friend Function Find(name As String) As Bookmark
            Return _list.Find(Function(b) String.Equals(b.Name, name, Global.System.StringComparison.OrdinalIgnoreCase))
        End Function

        Public Function Exists(Name As String) As Boolean
            Return Find(Name) IsNot Nothing
        End Function

        ''' <summary>Marks the given Range's cell, or else the document's current cell.</summary>
        Public Function Add(Name As String, Optional Range As Object = Nothing) As Bookmark
            Dim r As Range = TryCast(Range, Range)
            Dim bm As New Bookmark(Name, If(r IsNot Nothing, r.Cell, _doc.Position))
            _list.Remove(Find(Name))
            _list.Add(bm)
            Return bm
        End Function

        Public Function GetEnumerator() As IEnumerator Implements IEnumerable.GetEnumerator
            Return _list.ToArray().GetEnumerator()
        End Function
    End Class

    Public Class Variable
        Public Property Value As String
    End Class

    ''' <summary>Document variables by name, as Add stores them (Open reads no file, so an opened document
    ''' has none); a missing name throws, as Word does for a variable the document lacks.</summary>
    Public Class Variables
        Private ReadOnly _list As New Dictionary(Of String, Variable)(Global.System.StringComparer.OrdinalIgnoreCase)

        Default Public ReadOnly Property Item(Index As Object) As Variable
            Get
                Dim v As Variable = Nothing
                If _list.TryGetValue(CStr(Index), v) Then Return v
                Throw New Global.System.Runtime.InteropServices.COMException("The requested member of the collection does not exist: " & CStr(Index))
            End Get
        End Property

        Public Function Add(Name As String, Optional Value As Object = Nothing) As Variable
            Dim v As New Variable With {.Value = CStr(Value)}
            _list(Name) = v
            Return v
        End Function
    End Class

End Namespace
