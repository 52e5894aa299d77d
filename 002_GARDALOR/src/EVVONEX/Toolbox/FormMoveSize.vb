' Lets a form be dragged by a header control and its text, and wires minimize and maximize
' controls to the form's window state. A mouse-down on the header, only while the window is
' Normal, records the cursor's offset from the form's top-left corner and sets a flag whose setter
' starts or stops a 100 ms timer. Header mouse-moves, mouse-leaves and timer ticks all reposition
' the form, so it keeps following a cursor that outruns the header. The drag ends on mouse-up,
' when the left button is no longer held, or when the window leaves the Normal state.
Namespace EVVONEX.Toolbox
Public Class FormMoveSize
    ''' <summary>
    ''' Replaced by a new instance on each start and set to Nothing on stop; WithEvents attaches the
    ''' Tick handler to each new instance.
    ''' </summary>
    Private WithEvents _MoveTimer As Timer
    Private WithEvents _Form As Form
    Private WithEvents _MinButton As Control
    Private WithEvents _MaxButton As Control
    Private WithEvents _Header As Control
    Private WithEvents _HeaderText As Control
    Private _MousePosition As Point
    Private _MouseIsDownOnHeader As Boolean = False
    Public Sub New(Form As Form, header As Control, headertext As Control, minButton As Control, maxButton As Control)
        _Form = Form
        _Header = header
        _HeaderText = headertext
        _MinButton = minButton
        _MaxButton = maxButton
    End Sub

    Private Sub MenuStrip1_MouseDown(sender As Object, e As MouseEventArgs) Handles _Header.MouseDown, _HeaderText.MouseDown
        If _Form.WindowState = FormWindowState.Normal Then
            ' Offset example: cursor at (500,300) with the form at (450,280) gives (50,20), so a
            ' later cursor at (600,350) places the form at (550,330).
            _MousePosition = New Point(Cursor.Position.X - _Form.Left, Cursor.Position.Y - _Form.Top)
            MouseIsDownOnHeader = True
        Else
            MouseIsDownOnHeader = False
        End If

    End Sub

    Private Sub MenuStrip1_MouseMove(sender As Object, e As MouseEventArgs) Handles _Header.MouseMove, _HeaderText.MouseMove
        MoveWindow()
    End Sub
    ''' <summary>
    ''' Handling MouseLeave keeps the drag going when the cursor slips off the header mid-drag.
    ''' </summary>
    Private Sub Main_MouseLeave(sender As Object, e As EventArgs) Handles _Form.MouseLeave, _HeaderText.MouseLeave, _Header.MouseLeave
        MoveWindow()
    End Sub

    Private Sub MoveWindow()
        If MouseIsDownOnHeader Then
            Dim XPosition As Integer = Cursor.Position.X - _MousePosition.X
            Dim YPosition As Integer = Cursor.Position.Y - _MousePosition.Y
            _Form.Top = YPosition
            _Form.Left = XPosition
            ' Reads the live button state, because the button may be released over a control whose
            ' MouseUp is not handled here.
            If (Form.MouseButtons And MouseButtons.Left) <> MouseButtons.Left Then
                MouseIsDownOnHeader = False
            End If
        End If
    End Sub

    Private Sub Main_Resize(sender As Object, e As EventArgs) Handles _Form.Resize
        If Not _Form.WindowState = FormWindowState.Normal Then
            MouseIsDownOnHeader = False
        End If
    End Sub

    Private Sub MenuStrip1_MouseUp(sender As Object, e As MouseEventArgs) Handles _Header.MouseUp
        ' Writes the field directly, so the timer keeps running until the next tick sees the flag
        ' is false and stops it.
        _MouseIsDownOnHeader = False
    End Sub

    Private Sub picMax_Click(sender As Object, e As EventArgs) Handles _MaxButton.Click
        If _Form.WindowState = FormWindowState.Maximized Then
            _Form.WindowState = FormWindowState.Normal
        Else
            _Form.WindowState = FormWindowState.Maximized
        End If
    End Sub

    Private Sub picMin_Click(sender As Object, e As EventArgs) Handles _MinButton.Click
        _Form.WindowState = FormWindowState.Minimized
    End Sub

    Private Sub _MoveTimer_Tick(sender As Object, e As EventArgs) Handles _MoveTimer.Tick
        If Not MouseIsDownOnHeader Then
            StopTimer()
            Exit Sub
        End If
        Dim x As Integer = Cursor.Position.X - _MousePosition.X
        Dim y As Integer = Cursor.Position.Y - _MousePosition.Y
        _Form.Top = y
        _Form.Left = x
        If x <> _Form.Left Or y <> _Form.Top Then
            MoveWindow()
        End If
        If (Form.MouseButtons And MouseButtons.Left) <> MouseButtons.Left Then
            MouseIsDownOnHeader = False
        End If
    End Sub

    Private Property MouseIsDownOnHeader As Boolean
        Get
            Return _MouseIsDownOnHeader
        End Get
        Set(value As Boolean)
            ' Every write goes through StartTimer or StopTimer, which keeps the timer running only
            ' while a drag is active.
            _MouseIsDownOnHeader = value
            If _MouseIsDownOnHeader Then
                StartTimer()
            Else
                StopTimer()
            End If
        End Set
    End Property

    Private Sub StartTimer()
        ' A timer is created only when none is running, so repeated mouse-downs do not stack
        ' timers.
        If _MoveTimer Is Nothing OrElse Not _MoveTimer.Enabled Then
            _MoveTimer = New Timer()
            _MoveTimer.Interval = 100
            _MoveTimer.Enabled = True
            _MoveTimer.Start()
        End If
    End Sub

    Private Sub StopTimer()
        If _MoveTimer IsNot Nothing Then
            _MoveTimer.Stop()
            _MoveTimer = Nothing
        End If
    End Sub

End Class
End Namespace
