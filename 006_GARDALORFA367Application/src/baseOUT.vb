''' <summary>
''' Base class of the statement outputs (PDF, CSV): the posting columns, font names and sizes, the
''' date format and the print options of the current run.
''' </summary>
Public MustInherit Class baseOUT

    ''' <summary>
    ''' One column of the posting table. The header text may hold up to three lines separated by
    ''' line breaks; the width is in units that the output scales (PdfOut.WidthFactor).
    ''' </summary>
    Public Class column
        Private ReadOnly _HeaderText As String
        Private ReadOnly _Width As Decimal

        Public Sub New(ByVal headerText As String, ByVal width As Decimal, ByVal offset As Decimal)
            _HeaderText = headerText
            _Width = width
        End Sub

        Public ReadOnly Property HeaderText As String
            Get
                Return _HeaderText
            End Get
        End Property

        Public ReadOnly Property Width As Decimal
            Get
                Return _Width
            End Get
        End Property

        Public ReadOnly Property ColumnHeader1 As String
            Get
                Return HeaderLine(0)
            End Get
        End Property

        Public ReadOnly Property ColumnHeader2 As String
            Get
                Return HeaderLine(1)
            End Get
        End Property

        Public ReadOnly Property ColumnHeader3 As String
            Get
                Return HeaderLine(2)
            End Get
        End Property

        ''' <summary>
        ''' Line i of the header text, or "" when the text has fewer lines.
        ''' </summary>
        Private Function HeaderLine(ByVal i As Integer) As String
            Dim lines() As String = If(_HeaderText, "").Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None)
            If i < lines.Length Then Return lines(i)
            Return ""
        End Function
    End Class

    Protected columnHeadersBuchungen As New List(Of column)

    ''' <summary>
    ''' The print options of the current run, kept for page headers drawn without them.
    ''' </summary>
    Protected _ppd As PrintPrepareDecorator

    Protected _shortDateFormat As String = "dd.MM.yyyy"
    Protected _PdfLinkFa367Homepage As String = "https://produktseite.example"

    Protected headerFontName As String = "Times New Roman"
    Protected tableFontName As String = "Times New Roman"

    Protected topFontSize As Double = 14
    Protected headerFontSize As Double = 10
    Protected sndHeaderFontSize As Double = 8
    Protected thrdHeaderFontSize As Double = 7
    Protected ColumnFontSizeHeader As Double = 6.5
    Protected ColumnFontSizeDate As Double = 7
    Protected ColumnFontSizeInterestRateAbsolute As Double = 6
    Protected ColumnFontSizeInterestRateRelative As Double = 6.5
    Protected NumbersFontSize As Double = 8

    ''' <summary>
    ''' Defines the columns (columnHeadersBuchungen) and the fonts of the output.
    ''' </summary>
    Friend MustOverride Sub initialize()

    ''' <summary>
    ''' Writes the whole document: the statement Docu with its header data and the print options.
    ''' </summary>
    Public Sub FillDocument(ByVal Docu As Document, ByVal Header As Kopfdaten, ByVal ppd As PrintPrepareDecorator, Optional ByVal printUntil As DateTime? = Nothing)
        OnApplicationFillDocument(Docu, Header, ppd, printUntil)
    End Sub

    ''' <summary>
    ''' Keeps the print options and sets up columns and fonts; outputs override this to write
    ''' their content after calling it.
    ''' </summary>
    Protected Overridable Sub OnApplicationFillDocument(ByVal Docu As Document, ByVal Header As Kopfdaten, ByVal ppd As PrintPrepareDecorator, ByVal printUntil As DateTime?)
        _ppd = ppd
        columnHeadersBuchungen.Clear()
        initialize()
    End Sub

End Class
