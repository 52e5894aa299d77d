' Stand-in for the DevExpress WinForms suite: DevExpress.Utils (appearance, formats, tool tips),
' DevExpress.Data and DevExpress.XtraPrinting. Written from the project's callers only.
Imports System.Collections.ObjectModel
Imports System.ComponentModel

Namespace DevExpress.Utils
    Public Enum DefaultBoolean
        [Default]
        [True]
        [False]
    End Enum
    Public Enum FormatType
        None
        Numeric
        DateTime
        Custom
    End Enum
    Public Enum HorzAlignment
        [Default]
        Near
        Center
        Far
    End Enum
    Public Enum VertAlignment
        [Default]
        Top
    End Enum
    Public Enum WordWrap
        [Default]
        Wrap
        NoWrap
    End Enum
    Public Enum ToolTipIconType
        None
        Information
        Hand
    End Enum

    ''' <summary>Which Appearance values are in use (kept only).</summary>
    Public Class AppearanceOptions
        Public Property UseBackColor As Boolean
        Public Property UseForeColor As Boolean
        Public Property UseFont As Boolean
        Public Property UseBorderColor As Boolean
        Public Property UseTextOptions As Boolean
    End Class

    Public Class TextOptions
        Friend Parent As AppearanceObject
        Private _h As HorzAlignment, _v As VertAlignment
        Public Property HAlignment As HorzAlignment
            Get
                Return _h
            End Get
            Set(value As HorzAlignment)
                _h = value : Parent?.Push()
            End Set
        End Property
        Public Property VAlignment As VertAlignment
            Get
                Return _v
            End Get
            Set(value As VertAlignment)
                _v = value : Parent?.Push()
            End Set
        End Property
        ''' <summary>
        ''' Unlike the two alignments, setting WordWrap does not call Push, so it never reaches the
        ''' owner control. DevExpress wraps the text by it.
        ''' </summary>
        Public Property WordWrap As WordWrap
    End Class

    ''' <summary>Colours, font and text alignment; pushed onto the owning control when it has one.</summary>
    Public Class AppearanceObject
        Friend Owner As Control
        Private _back, _fore As Color, _font As Font
        ''' <summary>
        ''' BackColor2 and BorderColor are kept but never pushed to the owner, so no gradient shows
        ''' as it does in DevExpress.
        ''' </summary>
        Public Property BackColor2 As Color
        Public Property BorderColor As Color
        ''' <summary>
        ''' Setting BackColor, ForeColor or Font leaves these Use flags unchanged, and Push applies
        ''' the values regardless of the flags. In DevExpress, assigning such a value also sets its
        ''' Use flag.
        ''' </summary>
        Public ReadOnly Property Options As New AppearanceOptions
        Public ReadOnly Property TextOptions As New TextOptions With {.Parent = Me}
        Public Sub New()
        End Sub
        Friend Sub New(owner As Control)
            Me.Owner = owner
        End Sub
        Public Property BackColor As Color
            Get
                Return _back
            End Get
            Set(value As Color)
                _back = value : Push()
            End Set
        End Property
        Public Property ForeColor As Color
            Get
                Return _fore
            End Get
            Set(value As Color)
                _fore = value : Push()
            End Set
        End Property
        Public Property Font As Font
            Get
                Return _font
            End Get
            Set(value As Font)
                _font = value : Push()
            End Set
        End Property

        Friend Shared Function Align(h As HorzAlignment, Optional v As VertAlignment = VertAlignment.Default) As ContentAlignment
            Dim top = (v = VertAlignment.Top)
            Select Case h
                Case HorzAlignment.Center : Return If(top, ContentAlignment.TopCenter, ContentAlignment.MiddleCenter)
                Case HorzAlignment.Far : Return If(top, ContentAlignment.TopRight, ContentAlignment.MiddleRight)
                Case Else : Return If(top, ContentAlignment.TopLeft, ContentAlignment.MiddleLeft)
            End Select
        End Function

        Friend Sub Push()
            If Owner Is Nothing Then Return
            Try
                If Not _back.IsEmpty Then Owner.BackColor = _back
            Catch ex As ArgumentException ' e.g. a transparent colour on a Form
            End Try
            If Not _fore.IsEmpty Then Owner.ForeColor = _fore
            If _font IsNot Nothing Then Owner.Font = _font
            Dim h = TextOptions.HAlignment, v = TextOptions.VAlignment
            If h = HorzAlignment.Default AndAlso v = VertAlignment.Default Then Return
            If TypeOf Owner Is Label Then
                DirectCast(Owner, Label).TextAlign = Align(h, v)
            ElseIf TypeOf Owner Is ButtonBase Then
                DirectCast(Owner, ButtonBase).TextAlign = Align(h, v)
            ElseIf TypeOf Owner Is TextBox Then
                DirectCast(Owner, TextBox).TextAlign = If(h = HorzAlignment.Far, HorizontalAlignment.Right, If(h = HorzAlignment.Center, HorizontalAlignment.Center, HorizontalAlignment.Left))
            End If
        End Sub
    End Class

    ''' <summary>Display/edit format: a .NET format string, or a composite one such as "{0:N2}".</summary>
    Public Class FormatInfo
        Public Property FormatType As FormatType
        Public Property FormatString As String = ""
        Friend Function Format(value As Object) As String
            If value Is Nothing OrElse IsDBNull(value) Then Return ""
            Dim fs = FormatString
            Try
                If String.IsNullOrEmpty(fs) Then Return value.ToString()
                If fs.Contains("{") Then Return String.Format(fs, value)
                If TypeOf value Is IFormattable Then Return DirectCast(value, IFormattable).ToString(fs, Nothing)
            Catch ex As FormatException
            End Try
            Return value.ToString()
        End Function
    End Class

    ''' <summary>Collection that tells its owner about added and removed items.</summary>
    Public Class OwnedCollection(Of T)
        Inherits Collection(Of T)
        Friend Added As Action(Of T)
        Friend Removed As Action(Of T)
        Public Sub AddRange(items As IEnumerable(Of T))
            For Each i In items
                Add(i)
            Next
        End Sub
        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            Added?.Invoke(item)
        End Sub
        Protected Overrides Sub RemoveItem(index As Integer)
            Dim item = Me(index)
            MyBase.RemoveItem(index)
            Removed?.Invoke(item)
        End Sub
        Protected Overrides Sub ClearItems()
            While Count > 0
                RemoveItem(Count - 1)
            End While
        End Sub
        Protected Overrides Sub SetItem(index As Integer, item As T)
            RemoveItem(index)
            InsertItem(index, item)
        End Sub
    End Class

    Public Class ToolTipControlInfo
        Public Sub New([object] As Object, text As String)
            Me.Object = [object] : Me.Text = text
        End Sub
        Public Property [Object] As Object
        Public Property Text As String
    End Class

    Public Class ToolTipControllerGetActiveObjectInfoEventArgs
        Inherits EventArgs
        Public Sub New(control As Control, position As Point)
            SelectedControl = control : ControlMousePosition = position
        End Sub
        Public ReadOnly Property SelectedControl As Control
        Public ReadOnly Property ControlMousePosition As Point
        Public Property Info As ToolTipControlInfo
    End Class

    ''' <summary>Tool tips with a title and icon per control, over a WinForms ToolTip.</summary>
    Public Class ToolTipController
        Inherits Component
        Friend Shared ReadOnly DefaultController As New ToolTipController()
        Private ReadOnly _tip As New ToolTip()
        Private ReadOnly _titles As New Dictionary(Of Control, String)
        Private ReadOnly _icons As New Dictionary(Of Control, ToolTipIconType)
        Private _last As Object
        Public Event GetActiveObjectInfo(sender As Object, e As ToolTipControllerGetActiveObjectInfoEventArgs)

        Public Sub New()
            AddHandler _tip.Popup, AddressOf OnPopup
        End Sub
        Public Sub New(container As IContainer)
            Me.New()
            container?.Add(Me)
        End Sub
        Public Property AutoPopDelay As Integer
            Get
                Return _tip.AutoPopDelay
            End Get
            Set(value As Integer)
                _tip.AutoPopDelay = value
            End Set
        End Property
        ''' <summary>
        ''' This is only stored, so a tip is not held open while it is hovered, as DevExpress does
        ''' when the value is true.
        ''' </summary>
        Public Property KeepWhileHovered As Boolean
        Public Sub SetToolTip(control As Control, text As String)
            If control IsNot Nothing Then _tip.SetToolTip(control, text)
        End Sub
        Public Sub SetTitle(control As Control, title As String)
            If control IsNot Nothing Then _titles(control) = title
        End Sub
        Public Sub SetToolTipIconType(control As Control, type As ToolTipIconType)
            If control IsNot Nothing Then _icons(control) = type
        End Sub
        Private Sub OnPopup(sender As Object, e As PopupEventArgs)
            Dim t As String = Nothing, i As ToolTipIconType
            _titles.TryGetValue(e.AssociatedControl, t)
            _icons.TryGetValue(e.AssociatedControl, i)
            _tip.ToolTipTitle = If(t, "")
            ' Every type other than None shows the information icon here, Hand included.
            ' DevExpress shows a separate icon for each type.
            _tip.ToolTipIcon = If(i = ToolTipIconType.None, ToolTipIcon.None, ToolTipIcon.Info)
        End Sub
        ''' <summary>Asks GetActiveObjectInfo handlers for a tip while the mouse moves over surface.</summary>
        Friend Sub Attach(owner As Control, surface As Control)
            AddHandler surface.MouseMove,
                Sub(s, e)
                    Dim a As New ToolTipControllerGetActiveObjectInfoEventArgs(owner, e.Location)
                    RaiseEvent GetActiveObjectInfo(Me, a)
                    Dim o = a.Info?.Object
                    If Object.Equals(o, _last) Then Return
                    _last = o
                    _tip.SetToolTip(surface, If(a.Info Is Nothing, "", a.Info.Text))
                End Sub
        End Sub
        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _tip.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class
End Namespace

Namespace DevExpress.Utils.Animation
    Public Enum Transitions
        ''' <summary>
        ''' This stub has only Fade, while the DevExpress enumeration has further kinds of
        ''' transition.
        ''' </summary>
        Fade
    End Enum
End Namespace

Namespace DevExpress.Utils.Svg
    Public Class SvgImage
    End Class
End Namespace

Namespace DevExpress.Data
    Public Enum SummaryItemType
        ''' <summary>
        ''' The DevExpress values Average and Custom are missing from this stub.
        ''' </summary>
        None
        Sum
        Min
        Max
        Count
    End Enum
End Namespace

Namespace DevExpress.XtraPrinting
    Public Class MarginsF
        Public Property Left As Single
        Public Property Right As Single
        Public Property Top As Single
        Public Property Bottom As Single
    End Class
    Public Class XtraPageSettingsBase
        Public Property Landscape As Boolean
        Public Property LeftMargin As Single = 40
        Public Property RightMargin As Single = 40
        Public Property TopMargin As Single = 40
        Public Property BottomMargin As Single = 40
        Public ReadOnly Property MarginsF As New MarginsF
    End Class
    ''' <summary>Page settings of an export (read by the grid's PDF export).</summary>
    Public Class PrintingSystemBase
        Public ReadOnly Property PageSettings As New XtraPageSettingsBase
    End Class
End Namespace
