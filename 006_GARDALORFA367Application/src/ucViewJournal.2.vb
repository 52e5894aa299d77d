Imports System.ComponentModel
Imports DevExpress.XtraEditors
Imports GARDALOR.FA367.DocServer

Partial Public Class ucViewJournal
    Inherits System.Windows.Forms.UserControl
    Implements Interfaces.IucViewWithGrid

#Region "Felder"

    Private WithEvents cmBuchungsTypen As CurrencyManager
    Private WithEvents _application As FaApplication
    Private WithEvents _Document As Document
    Private WithEvents _EdtBuch As ucEditBuchung
    Private WithEvents _Journal As Journal(Of JournalPosting)

#End Region

    ''' <summary>
    ''' Initialisiert das Control.
    ''' </summary>
    ''' <param name="Application">Die Hauptanwendung</param>
    Friend Sub Initialize(ByVal Application As FaApplication)
        _application = Application
        _Session = Application.Session

        txtRestSchuld.Text = ""

        ApplyScaleSafeLayout()
    End Sub

    Private Function ScaleWidth(ByVal widthAt96Dpi As Integer) As Integer
        Dim dpi As Single = 96.0F
        ' Any failure leaves dpi at 96, so the width is returned unscaled.
        Try
            Using g As System.Drawing.Graphics = Me.CreateGraphics()
                dpi = g.DpiX
            End Using
        Catch ex As Exception
            'Wenn nicht ermittelt werden kann, bleibt der Standardwert bei 96dpi
        End Try
        ' Ceiling rounds partial pixels up. For example, 100 at 144 dpi gives 150, and 10 at 120
        ' dpi gives 12.5, which becomes 13.
        Return CInt(Math.Ceiling(widthAt96Dpi * dpi / 96.0F))
    End Function

    Private Sub ApplyScaleSafeLayout()
        ' No layout is done while any of the three controls is still Nothing.
        If DataGridView367 Is Nothing OrElse PanelHfInfo Is Nothing OrElse PanelZusammenFassung Is Nothing Then Return

        DataGridView367.Left = 0
        PanelHfInfo.Left = 0

        ' A hidden summary panel gives its height back to the grid. With a client height of 600
        ' and a summary of 80, 520 remains.
        Dim summaryHeight As Integer = If(PanelZusammenFassung.Visible, PanelZusammenFassung.Height, 0)
        Dim availableHeight As Integer = Math.Max(0, Me.ClientSize.Height - summaryHeight)

        Try
            DataGridView367.Width = Math.Max(0, Me.ClientSize.Width)
            PanelHfInfo.Width = Math.Max(0, Me.ClientSize.Width)

            ' The grid fills down to the summary panel. With 520 available and Top 30, the height
            ' is 490. It is clamped to 0 when the window is shorter.
            DataGridView367.Height = Math.Max(0, availableHeight - DataGridView367.Top)
            PanelHfInfo.Height = Math.Max(0, availableHeight - PanelHfInfo.Top)
        Catch ex As Exception
        End Try

        ' The editor is sized after the grid so it matches the grid parent's current size.
        LayoutBuchungEditor()
    End Sub

    Private Sub LayoutBuchungEditor()
        If _EdtBuch Is Nothing OrElse Not _EdtBuch.Visible Then Return

        Dim targetControl As Control = DataGridView367.Parent
        If targetControl Is Nothing Then Return

        With _EdtBuch
            .AutoScroll = True
            ' Below 673x386 the editor shows scrollbars instead of shrinking further.
            .AutoScrollMinSize = New Size(673, 386)
            .Location = New Point(0, 0)
            ' The editor covers the whole client area of the grid's parent, and therefore the grid
            ' too.
            .Size = New Size(Math.Max(0, targetControl.ClientSize.Width), Math.Max(0, targetControl.ClientSize.Height))
            .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Bottom Or AnchorStyles.Right
        End With
    End Sub

    Private Sub ucViewJournal_SizeChanged(ByVal sender As Object, ByVal e As EventArgs) Handles Me.SizeChanged
        ApplyScaleSafeLayout()
    End Sub

    ''' <summary>
    ''' Die Methode gibt die aktuelle Buchungsposition zurück.
    ''' </summary>
    Public ReadOnly Property CurrentPosting() As JournalPosting
        Get
            ' ActiveBuchung is only called when data is bound and a row is current. Otherwise the
            ' result is Nothing.
            If DataGridView367.DataSource IsNot Nothing AndAlso DataGridView367.CurrentRow IsNot Nothing Then Return ActiveBuchung()
            Return Nothing
        End Get
    End Property

End Class
