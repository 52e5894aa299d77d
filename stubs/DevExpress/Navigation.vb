' Stand-in for the DevExpress WinForms suite: DevExpress.XtraBars.Navigation (accordion menu,
' navigation frame and pages, tab pane). Written from the project's callers only.
Imports System.ComponentModel
Imports System.Linq
Imports DevExpress.Utils
Imports DevExpress.Utils.Animation

Namespace DevExpress.XtraBars.Navigation
    Public Enum AccordionControlViewType
        ''' <summary>
        ''' ViewType, ScrollBarMode and ShowFilterControl are only stored here, and this stub always
        ''' draws the same plain list of buttons. DevExpress uses them to lay out a hamburger menu,
        ''' set its scroll bars and show a search box.
        ''' </summary>
        Standard
        HamburgerMenu
    End Enum
    ''' <summary>Group (the default) expands and collapses its child elements; Item is a leaf.</summary>
    Public Enum ElementStyle
        Group
        Item
    End Enum
    Public Enum ScrollBarMode
        [Default]
        Fluent
        Hide
    End Enum
    Public Enum ShowFilterControl
        Auto
        Never
    End Enum
    Public Enum HeaderElementType
        HeaderControl
        Image
        Text
        ContextButtons
    End Enum
    Public Enum HeaderElementAlignment
        Left
        Right
    End Enum

    Public Class HeaderElementInfo
        Public Sub New(type As HeaderElementType)
            Me.Type = type
        End Sub
        Public Sub New(type As HeaderElementType, alignment As HeaderElementAlignment)
            Me.Type = type : Me.Alignment = alignment
        End Sub
        Public ReadOnly Property Type As HeaderElementType
        Public ReadOnly Property Alignment As HeaderElementAlignment
    End Class

    Public Class ElementAppearances
        Public ReadOnly Property Normal As New AppearanceObject
    End Class
    Public Class AccordionControlAppearances
        Public ReadOnly Property AccordionControl As New AppearanceObject
        Public ReadOnly Property Group As New ElementAppearances
        Public ReadOnly Property Hint As New AppearanceObject
        Public ReadOnly Property Item As New ElementAppearances
    End Class
    Public Class AccordionOptionsMinimizing
        Public Property AllowMinimizeMode As DefaultBoolean
    End Class
    Public Class AccordionElementImageOptions
        Public Property Image As Image
    End Class

    ''' <summary>A menu entry; Click is raised when its button in the AccordionControl is clicked.</summary>
    Public Class AccordionControlElement
        Inherits Component
        Friend Owner As AccordionControl, ParentElement As AccordionControlElement
        Private _text As String, _expanded As Boolean, _visible As Boolean = True
        Public ReadOnly Property Appearance As New ElementAppearances
        Public ReadOnly Property Elements As New OwnedCollection(Of AccordionControlElement)
        ''' <summary>
        ''' The template is kept but never drawn, because the stub's button shows only Text and the
        ''' image. DevExpress lays out the element header from this template.
        ''' </summary>
        Public ReadOnly Property HeaderTemplate As New List(Of HeaderElementInfo)
        Public ReadOnly Property ImageOptions As New AccordionElementImageOptions
        Public Property Name As String
        Public Property Style As ElementStyle
        Public Property Tag As Object
        Public Event Click As EventHandler

        Public Sub New()
            Elements.Added = Sub(e)
                                 e.ParentElement = Me : Changed()
                             End Sub
            Elements.Removed = Sub(e)
                                   e.ParentElement = Nothing : Changed()
                               End Sub
        End Sub
        Private Sub Changed()
            Dim e = Me
            While e.ParentElement IsNot Nothing
                e = e.ParentElement
            End While
            e.Owner?.Rebuild()
        End Sub
        Public Property Text As String
            Get
                Return _text
            End Get
            Set(value As String)
                _text = value : Changed()
            End Set
        End Property
        Public Property Expanded As Boolean
            Get
                Return _expanded
            End Get
            Set(value As Boolean)
                _expanded = value : Changed()
            End Set
        End Property
        Public Property Visible As Boolean
            Get
                Return _visible
            End Get
            Set(value As Boolean)
                _visible = value : Changed()
            End Set
        End Property
        ''' <summary>Raises Click; a group also toggles Expanded.</summary>
        Friend Sub PerformClick()
            RaiseEvent Click(Me, EventArgs.Empty)
            If Style = ElementStyle.Group Then Expanded = Not Expanded
        End Sub
    End Class

    ''' <summary>Side menu: one flat button per visible element; children of expanded groups are indented below them.</summary>
    Public Class AccordionControl
        Inherits Panel
        Implements ISupportInitialize
        Private _init As Integer, _pending As Boolean
        Public ReadOnly Property Elements As New OwnedCollection(Of AccordionControlElement)
        Public ReadOnly Property Appearance As New AccordionControlAppearances
        Public ReadOnly Property OptionsMinimizing As New AccordionOptionsMinimizing
        Public Property ScrollBarMode As ScrollBarMode
        Public Property ShowFilterControl As ShowFilterControl
        Public Property ViewType As AccordionControlViewType

        Public Sub New()
            AutoScroll = True
            Elements.Added = Sub(e)
                                 e.Owner = Me : Rebuild()
                             End Sub
            Elements.Removed = Sub(e)
                                   e.Owner = Nothing : Rebuild()
                               End Sub
        End Sub
        Friend Sub Rebuild()
            If _init > 0 Then Return
            If Not IsHandleCreated Then
                DoRebuild()
            ElseIf Not _pending Then
                _pending = True
                BeginInvoke(New MethodInvoker(AddressOf DoRebuild))
            End If
        End Sub
        Private Sub DoRebuild()
            _pending = False
            SuspendLayout()
            For Each c In Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            If Not Appearance.AccordionControl.BackColor.IsEmpty Then BackColor = Appearance.AccordionControl.BackColor
            Dim y = 0
            AddButtons(Elements, 0, y)
            ResumeLayout()
        End Sub
        Private Sub AddButtons(items As IEnumerable(Of AccordionControlElement), depth As Integer, ByRef y As Integer)
            For Each el In items
                If Not el.Visible Then Continue For
                Dim b As New Button With {
                    .Text = el.Text, .UseMnemonic = False, .FlatStyle = FlatStyle.Flat, .TextAlign = ContentAlignment.MiddleLeft,
                    .Image = el.ImageOptions.Image, .ImageAlign = ContentAlignment.MiddleLeft,
                    .TextImageRelation = TextImageRelation.ImageBeforeText, .Padding = New Padding(6 + 14 * depth, 0, 0, 0),
                    .Bounds = New Rectangle(0, y, ClientSize.Width, 32), .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right, .Tag = el}
                b.FlatAppearance.BorderSize = 0
                If el.Style = ElementStyle.Group Then b.Font = New Font(Font, FontStyle.Bold)
                If Not el.Appearance.Normal.ForeColor.IsEmpty Then b.ForeColor = el.Appearance.Normal.ForeColor
                AddHandler b.Click, Sub(s, e) el.PerformClick()
                Controls.Add(b)
                y += b.Height
                If el.Style = ElementStyle.Group AndAlso el.Expanded Then AddButtons(el.Elements, depth + 1, y)
            Next
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            _init += 1
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _init = Math.Max(0, _init - 1)
            Rebuild()
        End Sub
    End Class

    Public Class NavigationPageBase
        Inherits Panel
        Private _caption As String
        Public Property Caption As String
            Get
                Return _caption
            End Get
            Set(value As String)
                _caption = value : TryCast(Parent, TabPane)?.BuildHeader()
            End Set
        End Property
    End Class
    Public Class NavigationPage
        Inherits NavigationPageBase
    End Class
    Public Class TabNavigationPage
        Inherits NavigationPageBase
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        ''' <summary>
        ''' This is only stored, and BuildHeader draws a tab button for every page whatever its
        ''' value. In DevExpress a false value hides the page's tab.
        ''' </summary>
        Public Property PageVisible As Boolean = True
    End Class
    Public Class TransitionAnimationProperties
        Public Property FrameInterval As Integer
    End Class

    ''' <summary>
    ''' In this stub the event arguments carry no data, while the DevExpress class reports the old
    ''' and the new page.
    ''' </summary>
    Public Class SelectedPageChangedEventArgs
        Inherits EventArgs
    End Class

    ''' <summary>Shows one of its Pages (SelectedPage, docked to fill); the others are hidden.</summary>
    Public Class NavigationFrame
        Inherits Panel
        Implements ISupportInitialize
        Private _selected As NavigationPageBase
        Public Event SelectedPageChanged(sender As Object, e As SelectedPageChangedEventArgs)
        Public ReadOnly Property Pages As New OwnedCollection(Of NavigationPageBase)
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public ReadOnly Property TransitionAnimationProperties As New TransitionAnimationProperties
        ''' <summary>
        ''' TransitionType and TransitionAnimationProperties are only stored, so SelectedPage
        ''' switches pages at once. DevExpress animates the change.
        ''' </summary>
        Public Property TransitionType As Transitions

        Public Sub New()
            Pages.Added = AddressOf PageAdded
            Pages.Removed = AddressOf PageRemoved
        End Sub
        Protected Overridable Sub PageAdded(p As NavigationPageBase)
            p.Dock = DockStyle.Fill
            If Not Controls.Contains(p) Then Controls.Add(p)
            If _selected Is Nothing Then SelectedPage = p Else p.Visible = False
        End Sub
        Protected Overridable Sub PageRemoved(p As NavigationPageBase)
            Controls.Remove(p)
            If _selected Is p Then
                _selected = Nothing : SelectedPage = Pages.FirstOrDefault()
            End If
        End Sub
        Public Property SelectedPage As NavigationPageBase
            Get
                Return _selected
            End Get
            Set(value As NavigationPageBase)
                Dim changed As Boolean = _selected IsNot value
                _selected = value
                For Each p In Pages
                    p.Visible = p Is value
                Next
                value?.BringToFront()
                ShowSelected()
                If changed Then RaiseEvent SelectedPageChanged(Me, New SelectedPageChangedEventArgs)
            End Set
        End Property
        Protected Overridable Sub ShowSelected()
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class TabPaneButtonAppearances
        Public ReadOnly Property Normal As New AppearanceObject
        ''' <summary>
        ''' The hovered appearance is never applied in this stub, while DevExpress uses it for the
        ''' tab under the mouse.
        ''' </summary>
        Public ReadOnly Property Hovered As New AppearanceObject
        Public ReadOnly Property Pressed As New AppearanceObject
    End Class

    ''' <summary>A NavigationFrame with a row of tab buttons (page captions) on top.</summary>
    Public Class TabPane
        Inherits NavigationFrame
        Private ReadOnly _header As New FlowLayoutPanel With {.Dock = DockStyle.Top, .Height = 30, .WrapContents = False}
        Public ReadOnly Property AppearanceButton As New TabPaneButtonAppearances
        Public Property RegularSize As Size

        Public Sub New()
            Controls.Add(_header)
        End Sub
        Protected Overrides Sub OnControlAdded(e As ControlEventArgs)
            MyBase.OnControlAdded(e)
            If e.Control IsNot _header Then _header.SendToBack() ' docked first, so it stays on top
        End Sub
        Protected Overrides Sub PageAdded(p As NavigationPageBase)
            MyBase.PageAdded(p) : BuildHeader()
        End Sub
        Protected Overrides Sub PageRemoved(p As NavigationPageBase)
            MyBase.PageRemoved(p) : BuildHeader()
        End Sub
        Friend Sub BuildHeader()
            For Each c In _header.Controls.Cast(Of Control)().ToList()
                c.Dispose()
            Next
            For Each p In Pages
                Dim b As New Button With {.Text = If(p.Caption, p.Name), .UseMnemonic = False, .AutoSize = True, .FlatStyle = FlatStyle.Flat, .Tag = p}
                If AppearanceButton.Normal.Font IsNot Nothing Then b.Font = AppearanceButton.Normal.Font
                AddHandler b.Click, Sub(s, e) SelectedPage = p
                _header.Controls.Add(b)
            Next
            ShowSelected()
        End Sub
        Protected Overrides Sub ShowSelected()
            Dim back = If(AppearanceButton.Pressed.BackColor.IsEmpty, SystemColors.ControlLight, AppearanceButton.Pressed.BackColor)
            For Each b As Control In _header.Controls
                b.BackColor = If(b.Tag Is SelectedPage, back, SystemColors.Control)
            Next
        End Sub
    End Class

    Public Class NavigationBarItem
        Inherits Component
    End Class
End Namespace
