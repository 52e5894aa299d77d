''' <summary>
''' Small window that becomes 98% opaque on load, can be dragged by its header label through
''' FormMoveSize, and closes after showing a pressed close image.
''' </summary>
Public Class fWarten
    Dim _mover As FormMoveSize

    Private Sub Label2_Click(sender As Object, e As EventArgs) Handles Label2.Click
        Label2.Image = My.Resources.close_click
        Me.Refresh()
        Me.Close()
    End Sub

    Private Sub fShowMove_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.AllowTransparency = True
        Me.Opacity = 0.98
        _mover = New FormMoveSize(Me, lblHeader, Nothing, Nothing, Nothing)
    End Sub


End Class
