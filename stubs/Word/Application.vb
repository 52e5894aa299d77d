' Stand-in for Microsoft Word's interop assembly (Word is a host program that can't be had here),
' written from the project's callers. Application is a plain in-memory object; CreateObject
' ("Word.Application") finds it through its ProgId.
Imports System.Runtime.InteropServices

Namespace Microsoft.Office.Interop.Word

    Public Interface _Application
        Sub Quit(Optional SaveChanges As Object = Nothing)
    End Interface

    ''' <summary>Only a type name here (WordImport keeps a field of it).</summary>
    Public Interface System
    End Interface

    <ComVisible(True), ProgId("Word.Application")>
    Public Class Application
        Implements _Application

        Private ReadOnly _documents As Documents
        Private ReadOnly _selection As Selection
        Private ReadOnly _wordBasic As New WordBasicObject()

        Public Sub New()
            _documents = New Documents(Me)
            _selection = New Selection(Me)
        End Sub

        Public Property Visible As Boolean
        Public Property WindowState As WdWindowState = WdWindowState.wdWindowStateNormal
        Public ReadOnly Property Version As String = "16.0"

        Public ReadOnly Property Application As Global.Microsoft.Office.Interop.Word.Application
            Get
                Return Me
            End Get
        End Property

        Public ReadOnly Property Documents As Documents
            Get
                Return _documents
            End Get
        End Property

        Public ReadOnly Property ActiveDocument As Document
            Get
                Return _documents.Active
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return _selection
            End Get
        End Property

        ''' <summary>Late bound by the callers (DisableAutoMacros, main.AnsichtSeitenlayout, ViewFooterOnly).</summary>
        Public ReadOnly Property WordBasic As Object
            Get
                Return _wordBasic
            End Get
        End Property

        Public Sub Quit(Optional SaveChanges As Object = Nothing) Implements _Application.Quit
            _documents.CloseAll()
            Visible = False
        End Sub
    End Class

    ''' <summary>The old WordBasic command object: commands are accepted and do nothing.</summary>
    Friend Class WordBasicObject
        Public Property AutoMacrosDisabled As Boolean
        Public ReadOnly Property main As Object
            Get
                Return Me
            End Get
        End Property
        Public Sub DisableAutoMacros(Optional Disable As Integer = 1)
            AutoMacrosDisabled = (Disable <> 0)
        End Sub
        Public Sub AnsichtSeitenlayout()
        End Sub
        Public Sub ViewFooterOnly()
        End Sub
    End Class

    Public Enum WdUnits
        wdWord = 2
        wdLine = 5
        wdCell = 12
    End Enum
    Public Enum WdConstants
        wdToggle = 9999998
    End Enum
    Public Enum WdGoToItem
        wdGoToBookmark = -1
    End Enum
    Public Enum WdSaveOptions
        wdDoNotSaveChanges = 0
    End Enum
    Public Enum WdWindowState
        wdWindowStateNormal = 0
        wdWindowStateMinimize = 2
    End Enum
    Public Enum WdParagraphAlignment
        wdAlignParagraphLeft = 0
        wdAlignParagraphRight = 2
    End Enum
    Public Enum WdMovementType
        wdExtend = 1
    End Enum
    Public Enum WdColor
        wdColorAutomatic = -16777216
    End Enum

End Namespace
