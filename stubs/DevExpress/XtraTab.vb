' Stand-in for the DevExpress WinForms suite: DevExpress.XtraTab (tab control and pages, over
' the WinForms TabControl). Written from the project's callers only.
Imports System.ComponentModel

Namespace DevExpress.XtraTab
    ''' <summary>
    ''' In this stub the class carries no data, unlike DevExpress, whose arguments give the previous
    ''' and new pages as PrevPage and Page.
    ''' </summary>
    Public Class TabPageChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class XtraTabPage
        Inherits TabPage
    End Class

    Public Class XtraTabControl
        Inherits TabControl
        Implements ISupportInitialize
        Private _prev As XtraTabPage
        Public Event SelectedPageChanged(sender As Object, e As TabPageChangedEventArgs)
        Public Property SelectedTabPage As XtraTabPage
            Get
                Return TryCast(SelectedTab, XtraTabPage)
            End Get
            Set(value As XtraTabPage)
                SelectedTab = value
            End Set
        End Property
        Protected Overrides Sub OnSelectedIndexChanged(e As EventArgs)
            MyBase.OnSelectedIndexChanged(e)
            Dim page = SelectedTabPage
            If page Is _prev Then Return
            _prev = page
            RaiseEvent SelectedPageChanged(Me, New TabPageChangedEventArgs())
        End Sub
        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub
        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub
    End Class
End Namespace
