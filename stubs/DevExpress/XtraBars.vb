' Stand-in for the DevExpress WinForms suite: DevExpress.XtraBars (bar items)
' and DevExpress.XtraBars.FluentDesignSystem (Fluent form, title bar, container). Written from
' the project's callers only.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraBars.Navigation

Namespace DevExpress.XtraBars
    Public Class BarItem
        Inherits Component
        Public Property Id As Integer
        Public Property Name As String
    End Class
    Public Class SkinDropDownButtonItem
        Inherits BarItem
    End Class
End Namespace

Namespace DevExpress.XtraBars.FluentDesignSystem
    Public Class FluentDesignFormContainer
        Inherits Panel
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
    End Class

    ''' <summary>The form's title bar; shows the form's text.</summary>
    Public Class FluentDesignFormControl
        Inherits Control
        Implements ISupportInitialize
        Public Property FluentDesignForm As FluentDesignForm
        Public ReadOnly Property Items As New List(Of BarItem)
        ''' <summary>
        ''' Items and TitleItemLinks are plain lists in this stub, and the title bar draws only the
        ''' form's text, so added bar items never appear; DevExpress displays the linked items in
        ''' the title bar.
        ''' </summary>
        Public ReadOnly Property TitleItemLinks As New List(Of BarItem)
        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, If(FluentDesignForm?.Text, Text), Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.HorizontalCenter)
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class

    Public Class FormIconOptions
        Friend Owner As Form
        Public Property Icon As Icon
            Get
                Return Owner.Icon
            End Get
            Set(value As Icon)
                If value IsNot Nothing Then Owner.Icon = value
            End Set
        End Property
    End Class

    ''' <summary>Form whose title bar, navigation menu and content container are docked top, left and fill.</summary>
    Public Class FluentDesignForm
        Inherits Form
        Private _container As FluentDesignFormContainer, _title As FluentDesignFormControl, _nav As AccordionControl
        Public ReadOnly Property Appearance As New AppearanceObject(Me)
        Public ReadOnly Property IconOptions As New FormIconOptions With {.Owner = Me}
        Public Property ControlContainer As FluentDesignFormContainer
            Get
                Return _container
            End Get
            Set(value As FluentDesignFormContainer)
                _container = value
                If value IsNot Nothing Then value.Dock = DockStyle.Fill
            End Set
        End Property
        Public Property FluentDesignFormControl As FluentDesignFormControl
            Get
                Return _title
            End Get
            Set(value As FluentDesignFormControl)
                _title = value
                If value IsNot Nothing Then value.Dock = DockStyle.Top
            End Set
        End Property
        Public Property NavigationControl As AccordionControl
            Get
                Return _nav
            End Get
            Set(value As AccordionControl)
                _nav = value
                If value IsNot Nothing Then value.Dock = DockStyle.Left
            End Set
        End Property
    End Class
End Namespace
