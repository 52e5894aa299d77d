' Stand-in for the DevExpress WinForms suite: DevExpress.XtraEditors (forms, buttons, labels and
' editors), .Controls and .Repository. Written from the project's callers only.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Controls
    Public Enum BorderStyles
        [Default]
        Flat
        HotFlat
        UltraFlat
    End Enum
    Public Enum CameraMenuItemVisibility
        Auto
    End Enum
    Public Enum TextEditStyles
        Standard
        HideTextEditor
    End Enum
    Public Enum ButtonPredefines
        Combo
    End Enum
    Public Class EditorButton
        Public Sub New(kind As ButtonPredefines)
            Me.Kind = kind
        End Sub
        Public Property Kind As ButtonPredefines
    End Class
End Namespace

Namespace DevExpress.XtraEditors.Repository
    ''' <summary>Editor settings (the Properties object of an editor).</summary>
    Public Class RepositoryItem
        Implements ISupportInitialize
        Friend Owner As Control
        Public ReadOnly Property Appearance As New AppearanceObject
        Friend Sub Bind(owner As Control)
            Me.Owner = owner : Appearance.Owner = owner
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
    Public Class RepositoryItemTextEdit
        Inherits RepositoryItem
        Public ReadOnly Property DisplayFormat As New FormatInfo
        ''' <summary>
        ''' EditFormat is only stored here, since ShowValue always formats through DisplayFormat;
        ''' DevExpress applies EditFormat to the text while the editor is being edited.
        ''' </summary>
        Public ReadOnly Property EditFormat As New FormatInfo
    End Class
    Public Class MaskProperties
        Public Property EditMask As String
    End Class
    Public Class RepositoryItemSpinEdit
        Inherits RepositoryItemTextEdit
        ''' <summary>
        ''' Buttons, Mask and TextEditStyle are only stored in this stub, which draws no spin
        ''' buttons and checks no typed text against EditMask; DevExpress shows the editor buttons
        ''' and restricts input to the mask.
        ''' </summary>
        Public ReadOnly Property Buttons As New List(Of EditorButton)
        Public ReadOnly Property Mask As New MaskProperties
        Public Property Increment As Decimal = 1D
        ''' <summary>Both 0 (the default) means no limit.</summary>
        Public Property MinValue As Decimal
        Public Property MaxValue As Decimal
        Public Property TextEditStyle As TextEditStyles
        Friend Function Clamp(v As Decimal) As Decimal
            If MinValue = 0D AndAlso MaxValue = 0D Then Return v
            Return Math.Min(Math.Max(v, MinValue), MaxValue)
        End Function
    End Class
    Public Class RepositoryItemToggleSwitch
        Inherits RepositoryItem
        Private _on As String = "On", _off As String = "Off"
        Public Property NullText As String
        Public Property OnText As String
            Get
                Return _on
            End Get
            Set(value As String)
                _on = value : TryCast(Owner, ToggleSwitch)?.ShowState()
            End Set
        End Property
        Public Property OffText As String
            Get
                Return _off
            End Get
            Set(value As String)
                _off = value : TryCast(Owner, ToggleSwitch)?.ShowState()
            End Set
        End Property
    End Class
    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem
        Public Property ShowCameraMenuItem As CameraMenuItemVisibility
    End Class
End Namespace

Namespace DevExpress.XtraEditors
    Public Enum ImageLocation
        [Default]
        MiddleCenter
    End Enum
    Public Enum LabelAutoSizeMode
        [Default]
        None
        Vertical
    End Enum
    Public Enum SplitFixedPanel
        None
        Panel1
        Panel2
    End Enum
    Public Enum SplitPanelVisibility
        Both
        Panel1
        Panel2
    End Enum

    Public Class XtraForm
        Inherits Form
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
    End Class

    Public Class LabelControl
        Inherits Label
        Private _mode As LabelAutoSizeMode
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public Sub New()
            AutoSize = True
        End Sub
        Public Shadows Property AutoSizeMode As LabelAutoSizeMode
            Get
                Return _mode
            End Get
            Set(value As LabelAutoSizeMode)
                ' Vertical only turns AutoSize off in this stub, so the label keeps a fixed
                ' height; in DevExpress, Vertical keeps the width and grows the height to fit the
                ' wrapped text.
                _mode = value : AutoSize = (value = LabelAutoSizeMode.Default)
            End Set
        End Property
    End Class

    Public Class SimpleButtonImageOptions
        Friend Owner As ButtonBase
        Private _img As Image, _loc As ImageLocation
        Public Property ImageToTextIndent As Integer
        ''' <summary>
        ''' SvgImage and ImageToTextIndent are only stored in this stub, which puts only Image on
        ''' the button; DevExpress also draws the SVG image and applies the indent.
        ''' </summary>
        Public Property SvgImage As SvgImage
        Public Property Image As Image
            Get
                Return _img
            End Get
            Set(value As Image)
                _img = value : Owner.Image = value : Apply()
            End Set
        End Property
        Public Property Location As ImageLocation
            Get
                Return _loc
            End Get
            Set(value As ImageLocation)
                _loc = value : Apply()
            End Set
        End Property
        Private Sub Apply()
            If _loc = ImageLocation.MiddleCenter OrElse _img Is Nothing Then
                Owner.TextImageRelation = TextImageRelation.Overlay : Owner.ImageAlign = ContentAlignment.MiddleCenter
            Else
                Owner.TextImageRelation = TextImageRelation.ImageBeforeText
            End If
        End Sub
    End Class

    Public Class SimpleButton
        Inherits Button
        Private _tip, _title As String, _icon As ToolTipIconType, _ctl As ToolTipController
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        ''' <summary>
        ''' AppearanceDisabled, AppearanceHovered and ButtonStyle change nothing in this stub;
        ''' DevExpress paints the button with them when it is disabled or hovered and in the chosen
        ''' border style.
        ''' </summary>
        Public ReadOnly Property AppearanceDisabled As New AppearanceObject
        Public ReadOnly Property AppearanceHovered As New AppearanceObject
        Public ReadOnly Property ImageOptions As New SimpleButtonImageOptions With {.Owner = Me}
        Public Property ButtonStyle As BorderStyles
        Public Property ToolTip As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = value : ShowTip()
            End Set
        End Property
        Public Property ToolTipTitle As String
            Get
                Return _title
            End Get
            Set(value As String)
                _title = value : ShowTip()
            End Set
        End Property
        Public Property ToolTipIconType As ToolTipIconType
            Get
                Return _icon
            End Get
            Set(value As ToolTipIconType)
                _icon = value : ShowTip()
            End Set
        End Property
        Public Property ToolTipController As ToolTipController
            Get
                Return _ctl
            End Get
            Set(value As ToolTipController)
                If value IsNot Nothing Then Global.DevExpress.Utils.ToolTipController.DefaultController.SetToolTip(Me, Nothing)
                _ctl = value : ShowTip()
            End Set
        End Property
        Private Sub ShowTip()
            Dim c = If(_ctl, Global.DevExpress.Utils.ToolTipController.DefaultController)
            c.SetToolTip(Me, _tip) : c.SetTitle(Me, _title) : c.SetToolTipIconType(Me, _icon)
        End Sub
    End Class

    ''' <summary>Text editor; EditValue is the edited value, Text its display.</summary>
    Public Class TextEdit
        Inherits TextBox
        Private ReadOnly _props As RepositoryItemTextEdit
        Private _value As Object
        Private _showing As Boolean
        Public Event EditValueChanged As EventHandler

        Public Sub New()
            _props = CreateProperties()
            _props.Bind(Me)
        End Sub
        Protected Overridable Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemTextEdit()
        End Function
        Public ReadOnly Property Properties As RepositoryItemTextEdit
            Get
                Return _props
            End Get
        End Property
        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                Store(ToValue(value), True)
            End Set
        End Property
        ''' <summary>Turns a value given by code or typed text into the stored value.</summary>
        Protected Overridable Function ToValue(value As Object) As Object
            Return value
        End Function
        Protected Sub Store(value As Object, showText As Boolean)
            Dim changed = Not Object.Equals(value, _value)
            _value = value
            If showText Then ShowValue()
            If changed Then OnEditValueChanged(EventArgs.Empty)
        End Sub
        Protected Sub ShowValue()
            _showing = True
            Try
                Text = If(TypeOf _value Is String, CStr(_value), _props.DisplayFormat.Format(_value))
            Finally
                _showing = False
            End Try
        End Sub
        Protected Overridable Sub OnEditValueChanged(e As EventArgs)
            RaiseEvent EditValueChanged(Me, e)
        End Sub
        Protected Overrides Sub OnTextChanged(e As EventArgs)
            If Not _showing AndAlso _props IsNot Nothing Then Store(ToValue(Text), False)
            MyBase.OnTextChanged(e)
        End Sub
        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            If _value IsNot Nothing AndAlso Not TypeOf _value Is String Then ShowValue()
        End Sub
        Protected Overrides Sub OnLeave(e As EventArgs)
            MyBase.OnLeave(e)
            If _value IsNot Nothing AndAlso Not TypeOf _value Is String Then ShowValue()
        End Sub
    End Class

    ''' <summary>Numeric editor: EditValue is a Decimal kept within MinValue..MaxValue; Up/Down keys and the wheel step by Increment.</summary>
    Public Class SpinEdit
        Inherits TextEdit
        Public Event ValueChanged As EventHandler
        Public Sub New()
            EditValue = 0D
        End Sub
        Protected Overrides Function CreateProperties() As RepositoryItemTextEdit
            Return New RepositoryItemSpinEdit()
        End Function
        Public Shadows ReadOnly Property Properties As RepositoryItemSpinEdit
            Get
                Return DirectCast(MyBase.Properties, RepositoryItemSpinEdit)
            End Get
        End Property
        Public Property Value As Decimal
            Get
                Return If(EditValue Is Nothing, 0D, CDec(EditValue))
            End Get
            Set(value As Decimal)
                EditValue = value
            End Set
        End Property
        Protected Overrides Function ToValue(value As Object) As Object
            Dim d As Decimal
            If TypeOf value Is String Then
                If Not Decimal.TryParse(CStr(value), d) Then Return EditValue
            ElseIf value Is Nothing OrElse IsDBNull(value) Then
                d = 0D
            Else
                d = CDec(value)
            End If
            Return Properties.Clamp(d)
        End Function
        Protected Overrides Sub OnEditValueChanged(e As EventArgs)
            MyBase.OnEditValueChanged(e)
            RaiseEvent ValueChanged(Me, e)
        End Sub
        Protected Overrides Sub OnKeyDown(e As KeyEventArgs)
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
                Value += If(e.KeyCode = Keys.Up, 1, -1) * Properties.Increment
                e.Handled = True
            End If
            MyBase.OnKeyDown(e)
        End Sub
        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            Value += Math.Sign(e.Delta) * Properties.Increment
            MyBase.OnMouseWheel(e)
        End Sub
    End Class

    Public Class ToggleSwitch
        Inherits CheckBox
        Private _tip As String
        Public Event Toggled As EventHandler
        Public ReadOnly Property Properties As New RepositoryItemToggleSwitch
        Public Sub New()
            Properties.Bind(Me)
            ShowState()
        End Sub
        Public Property IsOn As Boolean
            Get
                Return Checked
            End Get
            Set(value As Boolean)
                Checked = value
            End Set
        End Property
        Public Property ToolTip As String
            Get
                Return _tip
            End Get
            Set(value As String)
                _tip = value : ToolTipController.DefaultController.SetToolTip(Me, value)
            End Set
        End Property
        Friend Sub ShowState()
            ' The state text becomes the check box caption in this stub; DevExpress draws a
            ' sliding switch and shows OnText or OffText beside it.
            Text = If(Checked, Properties.OnText, Properties.OffText)
        End Sub
        Protected Overrides Sub OnCheckedChanged(e As EventArgs)
            ShowState()
            MyBase.OnCheckedChanged(e)
            RaiseEvent Toggled(Me, e)
        End Sub
    End Class

    Public Class PictureEdit
        Inherits PictureBox
        Private _value As Object
        Public ReadOnly Property Properties As New RepositoryItemPictureEdit
        Public Sub New()
            SizeMode = PictureBoxSizeMode.Zoom
        End Sub
        ''' <summary>An Image or the bytes of one.</summary>
        Public Property EditValue As Object
            Get
                Return _value
            End Get
            Set(value As Object)
                _value = value
                If TypeOf value Is Byte() Then
                    Image = Image.FromStream(New IO.MemoryStream(DirectCast(value, Byte())))
                Else
                    Image = TryCast(value, Image)
                End If
            End Set
        End Property
    End Class

    Public Class SeparatorControl
        Inherits Control
        Implements ISupportInitialize
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            e.Graphics.DrawLine(SystemPens.ControlDark, 0, Height \ 2, Width, Height \ 2)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class SplitGroupPanel
        Inherits Panel
        Implements ISupportInitialize
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    ''' <summary>Two panels side by side (Horizontal) or stacked, with a draggable splitter between them.
    ''' SplitterPosition is the size of the fixed panel (Panel2 when FixedPanel = Panel2, else Panel1).</summary>
    Public Class SplitContainerControl
        Inherits Panel
        Implements ISupportInitialize
        Private Const Gap As Integer = 6
        Private _horizontal As Boolean = True, _fixed As SplitFixedPanel = SplitFixedPanel.Panel1
        Private _visibility As SplitPanelVisibility, _pos As Integer = 100, _drag As Boolean
        Public ReadOnly Property Panel1 As New SplitGroupPanel
        Public ReadOnly Property Panel2 As New SplitGroupPanel
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public Property IsSplitterFixed As Boolean
        ''' <summary>
        ''' ShowSplitGlyph is only stored, so the gap between the panels stays blank; DevExpress
        ''' draws a grip glyph on the splitter when it is True.
        ''' </summary>
        Public Property ShowSplitGlyph As DefaultBoolean

        Public Sub New()
            Controls.Add(Panel1) : Controls.Add(Panel2)
        End Sub
        Public Property Horizontal As Boolean
            Get
                Return _horizontal
            End Get
            Set(value As Boolean)
                _horizontal = value : PerformLayout()
            End Set
        End Property
        Public Property FixedPanel As SplitFixedPanel
            Get
                Return _fixed
            End Get
            Set(value As SplitFixedPanel)
                _fixed = value : PerformLayout()
            End Set
        End Property
        Public Property PanelVisibility As SplitPanelVisibility
            Get
                Return _visibility
            End Get
            Set(value As SplitPanelVisibility)
                _visibility = value : PerformLayout()
            End Set
        End Property
        Public Property SplitterPosition As Integer
            Get
                Return _pos
            End Get
            Set(value As Integer)
                _pos = Math.Max(0, value) : PerformLayout()
            End Set
        End Property
        Private ReadOnly Property Total As Integer
            Get
                Return If(_horizontal, ClientSize.Width, ClientSize.Height)
            End Get
        End Property
        ''' <summary>Size of Panel1 along the split direction.</summary>
        Private ReadOnly Property Size1 As Integer
            Get
                Dim s = If(_fixed = SplitFixedPanel.Panel2, Total - Gap - _pos, _pos)
                Return Math.Max(0, Math.Min(s, Total - Gap))
            End Get
        End Property
        Protected Overrides Sub OnLayout(e As LayoutEventArgs)
            MyBase.OnLayout(e)
            Dim w = ClientSize.Width, h = ClientSize.Height
            Panel1.Visible = _visibility <> SplitPanelVisibility.Panel2
            Panel2.Visible = _visibility <> SplitPanelVisibility.Panel1
            If _visibility <> SplitPanelVisibility.Both Then
                Panel1.SetBounds(0, 0, w, h) : Panel2.SetBounds(0, 0, w, h)
                Return
            End If
            Dim s = Size1
            If _horizontal Then
                Panel1.SetBounds(0, 0, s, h) : Panel2.SetBounds(s + Gap, 0, Math.Max(0, w - s - Gap), h)
            Else
                Panel1.SetBounds(0, 0, w, s) : Panel2.SetBounds(0, s + Gap, w, Math.Max(0, h - s - Gap))
            End If
        End Sub
        Protected Overrides Sub OnMouseDown(e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _drag = Not IsSplitterFixed AndAlso _visibility = SplitPanelVisibility.Both AndAlso e.Button = MouseButtons.Left
        End Sub
        Protected Overrides Sub OnMouseMove(e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            If Not IsSplitterFixed Then Cursor = If(_horizontal, Cursors.VSplit, Cursors.HSplit)
            If Not _drag Then Return
            Dim p = If(_horizontal, e.X, e.Y)
            SplitterPosition = If(_fixed = SplitFixedPanel.Panel2, Total - Gap - p, p)
        End Sub
        Protected Overrides Sub OnMouseUp(e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            _drag = False
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            PerformLayout()
        End Sub
    End Class
End Namespace
