''' <summary>
''' Runs a calculator dialog driven by its buttons and the keyboard. It can also turn the shown
''' amount into Netto, Brutto or MwSt amounts at the rate in cboMwSt. Every button text or key goes
''' into ActionButtonText, which types digits into Register2, applies one-operand functions, or runs
''' the pending operation delegate into Register1 and stores the next one. Display writes values to
''' txtNumber, and FlashButton and HightlightButton color buttons; each step returns focus to
''' txtBlind. NumLock is switched on when the form is shown and restored when it closes, and closing
''' always waits for a short timer.
''' </summary>
Public Class frmCalc
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Used only by ToggleNumLock to send a synthetic key press and release.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As Integer)
    Private Const VK_CAPITAL As Integer = 20
    Private Const VK_NUMLOCK As Integer = 144
    Private Const KEYEVENTF_EXTENDEDKEY As Integer = 1
    Private Const KEYEVENTF_KEYUP As Integer = 2

    ''' <summary>
    ''' Register1 holds the running result and left operand; Register2 holds the number being typed,
    ''' the right operand.
    ''' </summary>
    Dim Register1 As Double = 0
    Dim Register2 As Double = 0

    ''' <summary>
    ''' True while no digit has been typed since the last operator, C or start. It decides whether
    ''' the next digit starts a new number, whether a pending operation runs, whether one-operand
    ''' functions act on Register1, and whether Enter closes the form.
    ''' </summary>
    Dim _NewNumber As Boolean = True
    Dim _HasDecimalPoint As Boolean = False
    ''' <summary>
    ''' Counts the digits typed after the comma; it sets the weight of the next digit and how far CE
    ''' truncates.
    ''' </summary>
    Dim _DecimalPlace As Integer = 0
    ''' <summary>
    ''' Pending operation, applied to Register2 when the next operator or "=" arrives after typed
    ''' digits. It is reset to Equals_ after "=", after "C" and on Shown.
    ''' </summary>
    Dim _Action As Calculate
    ''' <summary>
    ''' A fresh Timer is assigned for each flash; because the field is WithEvents, each assigned
    ''' timer is wired to _FlashingTimer_Tick.
    ''' </summary>
    Private WithEvents _FlashingTimer As New Timer
    Dim _FlashingButton As Button
    Dim _HighLightedButton As Button
    Dim _DoneByKeyDown As Boolean = False
    ''' <summary>
    ''' NumLock state saved on Shown, compared on FormClosing to restore it.
    ''' </summary>
    Dim _NumLockWasOn As Boolean
    Dim _JustCleared As Boolean = True
    Dim _Fillregister1 As Boolean
    Dim _LastAction As Calculate  'Letzte Aktion?
    Private WithEvents _CloseTimer As New Timer


    Private Enum Action
        None = 0
        Plus = 1
        Minus = 2
        Divide = 3
        Multiply = 4
    End Enum
    Private Enum NettoBrutoMwst
        NettoBrutto 'Netto + MwSt
        NettoMwSt
        BruttoNetto
        BruttoMwSt
    End Enum

    ''' <summary>
    ''' Shared signature of the binary operations, Equals_ and the one-operand functions, so they
    ''' can be stored in _Action or passed to Reg2Action.
    ''' </summary>
    Private Delegate Function Calculate(ByVal X As Double) As Double 'Calculate

    Private _StartValue As String
    Public Property StartValue() As String
        Get
            Return _StartValue
        End Get
        Set(ByVal value As String)
            _StartValue = value
        End Set
    End Property

    ''' <summary>
    ''' The binary operations take the left operand from Register1 and the typed number as x, so
    ''' Minus and Divide compute Register1 - x and Register1 / x.
    ''' </summary>
    Private Function Plus(ByVal x As Double) As Double
        Return x + Register1
    End Function
    Private Function Minus(ByVal x As Double) As Double
        Return Register1 - x
    End Function
    Private Function Divide(ByVal x As Double) As Double
        ' A zero divisor yields 0 instead of an infinite result.
        If x <> 0 Then
            Divide = Register1 / x
        Else
            Divide = 0
        End If
    End Function
    Private Function Multiply(ByVal x As Double) As Double
        Return (x * Register1)
    End Function
    Private Function Equals_(ByVal x As Double) As Double
        ' With no digits typed since the last operator, the current result is kept; otherwise the
        ' typed number becomes the result, so 5 followed by + stores 5 in Register1.
        If _NewNumber Then
            Equals_ = Register1
        Else
            Equals_ = x
        End If
    End Function
    ''' <summary>
    ''' Applies a one-operand function to the shown value: to Register1 when no digits are being
    ''' typed (± right after = turns 8 into -8), otherwise to Register2. _NewNumber is left as it
    ''' is, so a digit typed after a result still starts a new number.
    ''' </summary>
    Private Sub Reg2Action(ByVal calc As Calculate)
        If _NewNumber Then
            Register1 = calc(Register1)
            Display(Register1)
        Else
            Register2 = calc(Register2)
            Display(Register2)
        End If
    End Sub
    Private Function X__1(ByVal x As Double) As Double
        ' Zero has no reciprocal, so it is returned unchanged.
        If x <> 0 Then
            Return 1 / x
        Else
            Return x
        End If
    End Function
    Private Function Percent(ByVal x As Double) As Double
        ' Ignores x and takes Register2 percent of Register1. For 200 + 15 %, Register2 becomes
        ' 200 * 15 / 100 = 30, and = then gives 230.
        Return (Register1 * Register2) / 100
    End Function
    Private Function PlusMinus(ByVal x As Double) As Double
        Return -x
    End Function

    Private Function SQRT_(ByVal x As Double) As Double
        Return (Math.Sqrt(x))
    End Function
    Private Sub Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, _
    Button4.Click, Button5.Click, Button6.Click, Button7.Click, Button8.Click, Button9.Click, _
    Button11.Click, Button10.Click, Button12.Click, Button13.Click, Button14.Click, Button15.Click, _
    Button16.Click, Button17.Click, Button18.Click, Button20.Click, Button21.Click

        Dim clickedButton As Button
        clickedButton = DirectCast(sender, Button)

        ' _DoneByKeyDown is set from a handled KeyDown until its KeyUp, so only clicks raised by that key are skipped.
        If Not _DoneByKeyDown Then
                ActionButtonText(clickedButton.Text)
        End If
        txtBlind.Focus()
    End Sub

    ''' <summary>
    ''' Zero shows as the fixed text 0,00. Other values are grouped and rounded to at most two
    ''' decimals using the current culture, while the register keeps the full value. The box is
    ''' writable only during the update.
    ''' </summary>
    Private Sub Display(ByVal Number As Double)
        txtNumber.ReadOnly = False
        If Number = 0 Then
            txtNumber.Text = "0,00"
        Else
            txtNumber.Text = Format(Number, "#,##0.##")
            End If

        txtNumber.Refresh()
        txtNumber.ReadOnly = True
        txtBlind.Focus()
    End Sub

    ''' <summary>
    ''' Appends one digit. A new number starts with the digit itself. After a comma, the digit is
    ''' scaled by 10^-n: 1.5 with one place, then 2, gives 1.5 + 0.02 = 1.52. Otherwise the value
    ''' shifts left: 12, then 3, gives 123. The sign factor extends a negative value away from zero:
    ''' -12, then 3, gives -120 - 3 = -123.
    ''' </summary>
    Private Sub FillRegister(ByRef Register As Double, ByVal Text As String)

        If _NewNumber Then
            Register = CType(Text, Integer)
        ElseIf _HasDecimalPoint Then
            _DecimalPlace += 1
            Register = Register + (10 ^ -_DecimalPlace) * CType(Text, Integer) * If(Register < 0, -1, 1)
        Else
            Register = Register * 10
            Register = Register + CType(Text, Integer) * If(Register < 0, -1, 1)
        End If

        _NewNumber = False
        Display(Register)   'Anzeigen
        FlashButton(Text)   'Button anfunkeln lassen
    End Sub

    ''' <summary>
    ''' Removes the last typed digit by truncation: 1.52 with two places becomes Int(152.0) / 100 =
    ''' 1.5, and 123 becomes Int(12.3) = 12. Without a comma, any value below 10, negatives
    ''' included, becomes 0. Dropping the only decimal place also clears the comma state.
    ''' </summary>
    Private Sub CeRegister(ByRef Register As Double)

        If _HasDecimalPoint Then
            _DecimalPlace -= 1
            If _DecimalPlace > 0 Then
                Register = Int(Register * (10 ^ _DecimalPlace)) / (10 ^ _DecimalPlace)
            Else
                _HasDecimalPoint = False
                Register = Int(Register)
            End If
        ElseIf Register >= 10 Then
            Register = Register / 10
            Register = Int(Register)
        Else
            Register = 0
        End If

        _NewNumber = False
        Display(Register)   'Anzeigen
        FlashButton("CE")   'Button anfunkeln lassen

    End Sub

    ''' <summary>
    ''' One dispatcher for button texts and keys, so buttons and keyboard share one state: digits,
    ''' comma, CE, C, one-operand functions, then the binary operators and =.
    ''' </summary>
    Private Sub ActionButtonText(ByVal Text As String)
        txtBlind.Focus()

        If IsNumeric(Text) Then
            FillRegister(Register2, Text)
            _JustCleared = False
            Exit Sub

        ElseIf Text = "," Or Text = "." Then

            ' A comma typed first enters 0, so the register starts fresh and _NewNumber turns
            ' False before the decimal state is set.
            If _NewNumber Then
                ActionButtonText("0")
            End If
            ' A second comma in the same number is ignored.
            If Not _HasDecimalPoint Then
                _HasDecimalPoint = True
                _DecimalPlace = 0
            End If
            _JustCleared = False
            FlashButton(Text)
            Exit Sub

        ElseIf Text.ToUpper = "CE" Then

            CeRegister(Register2)

        ElseIf Text.ToUpper = "C" Then

            ' Resets both registers and the typing state. The pending operation returns to
            ' Equals_, so the next operator only copies the typed number into Register1.
            Register1 = 0
            Register2 = 0
            _HasDecimalPoint = False
            _DecimalPlace = 0
            _NewNumber = True
            Display(Register1)
            FlashButton(Text)
            _JustCleared = True
            _Action = AddressOf Equals_
            FlashButton(Text)


        ElseIf Text.ToUpper = "1/X" Or Text.ToUpper = "SQRT" Or _
        Text = "√" Or Text = "%" Or Text = "±" Then
                ' These functions end without highlighting or flashing and leave the pending
                ' binary operation in place.
                Select Case Text.ToUpper()
                Case "1/X"
                    Reg2Action(AddressOf X__1)

                Case "SQRT", "√"
                    Reg2Action(AddressOf SQRT_)

                Case "%"
                    Reg2Action(AddressOf Percent)


                Case "±"
                    Reg2Action(AddressOf PlusMinus)
            End Select

            Exit Sub
            'ohne hightlight + resetcount
        Else

            Select Case Text
                Case "+", "-", "/", "X", "x", "*", "="
                    ' The pending operation runs only if digits were typed since the last
                    ' operator, so pressing + twice, or switching from + to -, applies nothing.
                    ' For 5 + 3 =: 5 sets Register2; + runs Equals_(5) into Register1 and stores
                    ' Plus; 3 sets Register2; = runs Plus(3) = 8.
                    If Not (_Action Is Nothing) AndAlso Not _NewNumber Then Register1 = _Action(Register2)
                    _LastAction = _Action
                    _NewNumber = True
                    ClearRegister2()
                    Display(Register1)
                    ' After =, the highlight is cleared and Equals_ returns, so a following
                    ' operator keeps Register1 if no digits follow, or takes newly typed digits as
                    ' the new result.
                    If Text = "=" Then
                        ClearFlashOrHighlight(_HighLightedButton)
                        _Action = AddressOf Equals_
                        Exit Sub
                    End If
                    _Fillregister1 = False
                    _JustCleared = False
                    Select Case Text
                        Case "+"
                            HightlightButton("+")
                            _Action = AddressOf Plus
                            Exit Sub
                        Case "-"
                            HightlightButton("-")
                            _Action = AddressOf Minus
                            Exit Sub
                        Case "/"
                            HightlightButton("/")
                            _Action = AddressOf Divide
                            Exit Sub
                        Case "X", "x", "*"
                            ' The multiply button is found by the text X, whichever of X, x or *
                            ' arrived.
                            HightlightButton("X")
                            _Action = AddressOf Multiply
                            Exit Sub
                    End Select
            End Select
            ' Texts matching no case only flash the button that carries them.
            FlashButton(Text)
        End If

    End Sub

    Private Sub ClearRegister2()
        Register2 = 0
        _HasDecimalPoint = False
        _NewNumber = True
        txtBlind.Focus()
    End Sub
    ''' <summary>
    ''' Colors the button whose text matches and resets the other buttons; _HighLightedButton
    ''' remembers it so FlashButton leaves it colored. Only direct children of the form are
    ''' searched. Called with an empty text on Shown, it resets buttons that have text.
    ''' </summary>
    Private Sub HightlightButton(ByVal WhichText As String)
        txtBlind.Focus()
        For Each c As Control In Me.Controls
            If TypeOf c Is Button Then
                If c.Text = WhichText Then
                    c.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Highlight)
                    _HighLightedButton = CType(c, Button)
                Else
                    ClearFlashOrHighlight(c)
                End If
            End If
        Next
        txtBlind.Focus()
    End Sub
    ''' <summary>
    ''' Ends any earlier flash, colors the button showing WhichText, and starts a new 150 ms timer
    ''' whose Tick restores its color. Other buttons are reset, except the highlighted operator.
    ''' </summary>
    Private Sub FlashButton(ByVal WhichText As String)
        txtBlind.Focus()
        If _FlashingButton IsNot Nothing Then
            _FlashingButton.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ButtonFace)
            _FlashingButton = Nothing
        End If

        For Each c As Control In Me.Controls
            If TypeOf c Is Button Then
                If c.Text = WhichText Then
                    _FlashingButton = DirectCast(c, Button)
                    c.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.Highlight)
                    If _FlashingTimer IsNot Nothing Then
                        _FlashingTimer.Stop()
                        _FlashingTimer.Dispose()
                    End If
                    _FlashingTimer = New Timer
                    _FlashingTimer.Interval = 150
                    _FlashingTimer.Start()
                Else
                    If c IsNot _HighLightedButton Then
                        c.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ButtonFace)
                    End If
                End If
            End If
        Next
        txtBlind.Focus()
    End Sub

    Private Sub frmCalc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Each toggle flips NumLock, so it is toggled only when the state differs from the saved
        ' one.
        If _NumLockWasOn <> My.Computer.Keyboard.NumLock Then
            ToggleNumLock()
        End If
    End Sub


    Private Sub frmCalc_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Saves the NumLock state and turns NumLock on if it is off.
        _NumLockWasOn = My.Computer.Keyboard.NumLock
        If _NumLockWasOn = False Then
            ToggleNumLock()
        End If

        ' A number already in txtNumber when the form appears becomes the starting result;
        ' anything else starts at 0.
        If IsNumeric(txtNumber.Text) Then
            Register1 = CType(txtNumber.Text, Double)
        Else
            Register1 = 0
        End If
        Register2 = 0
        AddHandler Me.KeyPress, AddressOf Control_KeyPress
        AddHandler Me.KeyDown, AddressOf Control_KeyDown
        AddHandler Me.KeyUp, AddressOf Control_KeyUp
        HightlightButton("")
        Display(Register1)

        ' An empty rate box gets the application's default rate.
        If cboMwSt.Text = "" Then cboMwSt.Text = CStr(My.Application.MwStSatz(Nothing))
        _Action = AddressOf Equals_
        txtBlind.Focus()
    End Sub

    Private Sub Control_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs)
        ' Keys typed into the rate box stay there.
        If cboMwSt.Focused Then Exit Sub

        txtBlind.Focus()

        ' Keys already handled in KeyDown are skipped so they don't act twice.
        If _DoneByKeyDown Then Exit Sub
        Select Case e.KeyChar
            ' A lowercase c is treated like C, since ActionButtonText compares in upper case.
            Case "0"c To "9"c, "-"c, "X"c, "x"c, "*"c, "/"c, "="c, "+"c, ","c, "c"c, "C"c, "%"c
                ActionButtonText(e.KeyChar)
            Case Else
                ' A period reaches this branch and is treated as the decimal comma.
                If e.KeyChar = ","c OrElse e.KeyChar = "."c Then
                    ActionButtonText(",")
                Else
                    Label2.Text = e.KeyChar
                End If
        End Select
    End Sub

    Private Sub Control_KeyDown(ByVal sender As Object, _
    ByVal e As KeyEventArgs)

        If cboMwSt.Focused Then Exit Sub
        txtBlind.Focus()

        ' The flag is cleared on each KeyDown; only the keys handled below set it, and it then
        ' blocks KeyPress and button clicks until KeyUp.
        _DoneByKeyDown = False
        Select Case e.KeyCode
            Case Keys.Delete, Keys.Back
                _DoneByKeyDown = True
                ActionButtonText("CE")
            Case Keys.Decimal
                _DoneByKeyDown = True
                ActionButtonText(",")
            Case Keys.Enter
                ' Enter closes with OK when a result is showing, otherwise it acts as =, so
                ' pressing Enter twice first computes and then closes.
                If _NewNumber Then
                    _DoneByKeyDown = True
                    Me.DialogResult = DialogResult.OK
                    StartCloseTimer()
                Else
                    _DoneByKeyDown = True
                    ActionButtonText("=")
                End If
            Case Keys.Execute, Keys.Clear
                _DoneByKeyDown = True
                ActionButtonText("=")
            Case Keys.Divide
                _DoneByKeyDown = True
                ActionButtonText("/")
            Case Keys.Subtract
                _DoneByKeyDown = True
                ActionButtonText("-")
            Case Keys.Add
                _DoneByKeyDown = True
                ActionButtonText("+")
            Case Keys.Multiply
                _DoneByKeyDown = True
                ActionButtonText("X")
            Case Else
                Label1.Text = e.KeyCode.ToString()
        End Select

    End Sub


    Private Sub Control_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs)
        _DoneByKeyDown = False
    End Sub

    ''' <summary>
    ''' Same reset as the C text in ActionButtonText, but it also clears the flash and highlight
    ''' references and does not flash.
    ''' </summary>
    Private Sub ButtonC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonC.Click
        txtNumber.Text = "0,00"
        Register1 = 0 'Register löschen

        Register2 = 0
        ClearFlashOrHighlight(_HighLightedButton)
        ClearFlashOrHighlight(_FlashingButton)
        _HighLightedButton = Nothing
        _FlashingButton = Nothing
        _NewNumber = True
        _HasDecimalPoint = False
        _DecimalPlace = 0
        _Action = AddressOf Equals_
    End Sub
    Private Sub ClearFlashOrHighlight(ByVal Button As Control)
        If Button IsNot Nothing Then
            Button.BackColor = Drawing.Color.FromKnownColor(System.Drawing.KnownColor.ButtonFace)
        End If
    End Sub
    ''' <summary>
    ''' Restores the color and drops the timer, so FlashButton creates a new one next time.
    ''' </summary>
    Private Sub _FlashingTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _FlashingTimer.Tick
        ClearFlashOrHighlight(_FlashingButton)
        _FlashingTimer.Stop()
        _FlashingTimer = Nothing
        txtBlind.Focus()
    End Sub
    Private Sub ToggleNumLock()
        ' Synthesizes a press and a release, which together toggle NumLock once. Where the system
        ' has no user32 (not Windows), NumLock stays as it is.
        Try
            keybd_event(VK_NUMLOCK, &H45, KEYEVENTF_EXTENDEDKEY, 0)
            keybd_event(VK_NUMLOCK, &H45, KEYEVENTF_EXTENDEDKEY Or KEYEVENTF_KEYUP, 0)
        Catch ex As DllNotFoundException
        Catch ex As EntryPointNotFoundException
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click, btnCancel.Click
        StartCloseTimer()
    End Sub

    ''' <summary>
    ''' The form closes 800 ms later in _CloseTimer_Tick; each new timer gets that handler because
    ''' _CloseTimer is WithEvents.
    ''' </summary>
    Private Sub StartCloseTimer()
        ' process pending events, seems to be needed?!
        My.Application.DoEvents()

        _CloseTimer = New Timer
        _CloseTimer.Interval = 800
        _CloseTimer.Start()

        ' process pending events, seems to be needed?!
        My.Application.DoEvents()
    End Sub


    Private Sub _CloseTimer_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CloseTimer.Tick
        ' process pending events, seems to be needed?!
        My.Application.DoEvents()
        ' Stopped before closing so it cannot tick again.
        _CloseTimer.Stop()
        _CloseTimer = Nothing
        For i As Integer = 1 To 10
            ' process pending events, seems to be needed?!
            My.Application.DoEvents()
        Next
        Me.Close()
    End Sub


    ''' <summary>
    ''' Converts the shown amount at the rate in cboMwSt, both parsed with the current culture. The
    ''' factor 1 + rate/100, the fraction rate/100 and the result are each rounded to two decimals.
    ''' With 100 at 19, NettoBrutto gives 119.00 and NettoMwSt 19.00; with 119, BruttoNetto gives
    ''' 100.00 and BruttoMwSt 19.00. Only the text changes; Register1 and Register2 keep their
    ''' values.
    ''' </summary>
    Private Sub Calc(ByVal was As NettoBrutoMwst)
        Dim value As Double = 0.0
        Dim mwst As Double = My.Application.MwStSatz(Nothing)

        ' When parsing fails, TryParse sets the value to 0; for the rate, the application rate
        ' is used instead.
        Double.TryParse(txtNumber.Text, value)
        If Not Double.TryParse(cboMwSt.Text, mwst) Then mwst = My.Application.MwStSatz(Nothing)

        Select Case was
            Case NettoBrutoMwst.NettoBrutto
                value = Math.Round(value * Math.Round(1 + mwst / 100, 2), 2)

            Case NettoBrutoMwst.NettoMwSt
                value = Math.Round(value * Math.Round(mwst / 100, 2), 2)

            Case NettoBrutoMwst.BruttoNetto
                value = Math.Round(value / Math.Round(1 + mwst / 100, 2), 2)

            Case NettoBrutoMwst.BruttoMwSt
                value = Math.Round((value / Math.Round(1 + mwst / 100, 2)) * Math.Round(mwst / 100, 2), 2)

        End Select
        txtNumber.Text = Format(value, "#,##0.00")
        txtBlind.Focus()
    End Sub

    Private Sub btnBruttoNetto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBruttoNetto.Click
        Calc(NettoBrutoMwst.BruttoNetto)
    End Sub


    Private Sub btnNettoBrutto_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNettoBrutto.Click
        Calc(NettoBrutoMwst.NettoBrutto)

    End Sub

    Private Sub btnBruttoMwSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBruttoMwSt.Click
        Calc(NettoBrutoMwst.BruttoMwSt)

    End Sub

    Private Sub btnNettoMwSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNettoMwSt.Click
        Calc(NettoBrutoMwst.NettoMwSt)
    End Sub


    Private Sub TxtMwSt_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboMwSt.LostFocus
        txtBlind.Focus()
    End Sub

    ''' <summary>
    ''' btnCE clicks go through Button_Click, so its text reaches ActionButtonText like the other
    ''' buttons.
    ''' </summary>
    Private Sub Button19_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCE.Click
        Button_Click(sender, e)
    End Sub
End Class
