' Binds one fee line of a form: a checkbox, a factor spin edit, a dispute-value textbox, a version
' combo box, an instance radio group and an output label, plus optional Anrechnung and subtotal
' labels read from other lines. Any change in these controls runs Calculate, which recomputes the
' line, writes the signed value to the output label and raises ValueChanged. A change of instance
' first resets the default factor and the check state. The nested InstanzController turns a group
' of radio buttons into one InstanzEnum with its own change event.
Imports GARDALOR.Recht.Api

Public Class GebuehrenController
    ''' <summary>
    ''' Raised after each recalculation once construction has finished, so a listener can add up all
    ''' lines again.
    ''' </summary>
    Public Event ValueChanged(sender As Object, e As EventArgs)

    ''' <summary>
    ''' These fields are declared WithEvents so the Handles clauses below attach to them; assigning
    ''' them in the constructor is what wires those handlers.
    ''' </summary>
    Private WithEvents _CheckBox As CheckBox
    Private WithEvents _SpinEdit As DevExpress.XtraEditors.SpinEdit
    Private _Gebühr As RVG.WelcheGebuehrEnum
    Private WithEvents _OutputLabel As Label
    Private WithEvents _StreitWertTextbox As DevExpress.XtraEditors.TextEdit
    Private WithEvents _cboVersion As ComboBox
    Private WithEvents _InstanzController As InstanzController

    Private WithEvents _LabelAnrechnung1 As Label
    Private WithEvents _LabelAnrechnung2 As Label

    Private WithEvents _LabelZwischensumme As Label

    Public Sub New(ByVal Gebühr As RVG.WelcheGebuehrEnum,
                   CheckBox As CheckBox,
                   SpinFaktor As DevExpress.XtraEditors.SpinEdit,
                   txtStreitwert As DevExpress.XtraEditors.TextEdit,
                   lblOut As Label,
                   cboVersion As ComboBox,
                   InstanzController As InstanzController,
                   Optional labelAnrechnung1 As Label = Nothing,
                   Optional labelAnrechnung2 As Label = Nothing,
                   Optional labelZwischenSumme As Label = Nothing)
        ' Every field is assigned before the calls below, because setting the spin value or the
        ' checkbox fires handlers that run Calculate, and Calculate reads all of these fields. The
        ' optional labels may stay Nothing; Calculate checks for that.
        _Gebühr = Gebühr
        _CheckBox = CheckBox
        _SpinEdit = SpinFaktor
        _OutputLabel = lblOut
        _StreitWertTextbox = txtStreitwert
        _cboVersion = cboVersion
        _InstanzController = InstanzController
        _LabelAnrechnung1 = labelAnrechnung1
        _LabelAnrechnung2 = labelAnrechnung2
        _LabelZwischensumme = labelZwischenSumme
        SetDefaultFactor()
        SetCheck()
        SetEnabled()
        Calculate()
        ' Until this point Calculate updates the output label but raises no ValueChanged, so
        ' creating a line never notifies listeners.
        _initializing = False
    End Sub

    ''' <summary>
    ''' Sets the default checked state from the fee type and the current instance. TerminsGebuehr is
    ''' checked for first instance, second instance and Mahnbescheid; Geschäftsgebühr only out of
    ''' court; VerfahrensGebuehr everywhere except out of court. A real change of state fires
    ''' CheckedChanged, which enables or disables the inputs and recalculates.
    ''' </summary>
    Private Sub SetCheck()
        Select Case Gebühr
            Case RVG.WelcheGebuehrEnum.Auslagenpauschale
                CheckBox.Checked = True
            Case RVG.WelcheGebuehrEnum.TerminsGebuehr
                Select Case _InstanzController.Value
                    Case RVG.InstanzEnum.ErsteInstanz,
                         RVG.InstanzEnum.ZweiteInstanz,
                         RVG.InstanzEnum.Mahnbescheid ' kein Selektor beim Mahnbescheid
                        CheckBox.Checked = True
                    Case Else
                        CheckBox.Checked = False
                End Select
            Case RVG.WelcheGebuehrEnum.Geschäftsgebühr
                Select Case _InstanzController.Value
                    Case RVG.InstanzEnum.Aussergerichtlich
                        CheckBox.Checked = True
                    Case Else
                        CheckBox.Checked = False
                End Select
            Case RVG.WelcheGebuehrEnum.VerfahrensGebuehr
                Select Case _InstanzController.Value
                    Case RVG.InstanzEnum.Aussergerichtlich
                        CheckBox.Checked = False
                    Case Else
                        CheckBox.Checked = True
                End Select
            ' VerfahrensGebuehr05 and fee types not listed keep whatever state their checkbox
            ' already has.
            Case RVG.WelcheGebuehrEnum.VerfahrensGebuehr05
        End Select
    End Sub

    Public ReadOnly Property CheckBox As CheckBox
        Get
            Return _CheckBox
        End Get
    End Property

    Public ReadOnly Property SpinButton As DevExpress.XtraEditors.SpinEdit
        Get
            Return _SpinEdit
        End Get
    End Property

    Public ReadOnly Property OutputLabel As Label
        Get
            Return _OutputLabel
        End Get
    End Property

    Public ReadOnly Property Gebühr As RVG.WelcheGebuehrEnum
        Get
            Return _Gebühr
        End Get
    End Property


    Public Class InstanzController
        Public Event ValueChanged(sender As Object, e As EventArgs)

        ''' <summary>
        ''' Each button's Tag must hold a value convertible to InstanzEnum, or reading Value fails.
        ''' </summary>
        Private _RadioButtons As RadioButton()

        Public Sub New(ParamArray Args As RadioButton())
            _RadioButtons = Args
            For Each rb In _RadioButtons
                AddHandler rb.CheckedChanged, AddressOf DummyCheckChanged
            Next
        End Sub

        Private Sub DummyCheckChanged(sender As Object, e As EventArgs)
            ' Fires on every CheckedChanged, so switching from one button to another raises
            ' ValueChanged for the button losing its check and for the one gaining it.
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub

        Public ReadOnly Property Value As RVG.InstanzEnum
            Get
                For Each c In _RadioButtons
                    If c.Checked Then
                        Return CType(c.Tag, RVG.InstanzEnum)
                    End If
                Next
                ' When no button is checked, the instance counts as out of court.
                Return RVG.InstanzEnum.Aussergerichtlich
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Unsigned amount from the last Calculate; Value applies the sign and the checkbox state on
    ''' top of it.
    ''' </summary>
    Private _Value As Double = 0

    ''' <summary>
    ''' Unchecked lines always count as 0. The Anrechnung lines, Umsatzsteuer and AnwaltsVergütung
    ''' are reported as negative amounts.
    ''' </summary>
    Public ReadOnly Property Value As Double
        Get
            If CheckBox.Checked Then
                Select Case Gebühr
                    Case RVG.WelcheGebuehrEnum.AnrechnungGeschäftsgebühr,
                         RVG.WelcheGebuehrEnum.AnrechnungVerfahrensgebühr,
                         RVG.WelcheGebuehrEnum.AnrechnungTerminsgebühr,
                         RVG.WelcheGebuehrEnum.Umsatzsteuer,
                         RVG.WelcheGebuehrEnum.AnwaltsVergütung
                        Return -(_Value)
                    Case Else
                        Return _Value
                End Select
            Else
                Return 0
            End If
        End Get
    End Property

    ''' <summary>
    ''' For Auslagenpauschale the line is 20 percent of the subtotal plus the absolute Anrechnung
    ''' amounts, capped at 20. For example, subtotal 80 with an Anrechnung label showing -30 gives
    ''' 110 × 0.2 = 22, capped to 20; subtotal 50 alone gives 10. Math.Abs is needed because
    ''' Anrechnung lines display negative values.
    ''' </summary>
    Private Sub Calculate()
        If CheckBox.Checked Then
            Dim Streitwert As Double = RVG_GKG_Base.XVal(_StreitWertTextbox.Text)
            Dim Zwischensumme As Double = 0
            If Not _LabelZwischensumme Is Nothing Then
                Zwischensumme = RVG_GKG_Base.XVal(_LabelZwischensumme.Text)
            End If
            If _Gebühr = RVG.WelcheGebuehrEnum.Auslagenpauschale Then
                Dim anr1 As Double = 0
                Dim anr2 As Double = 0
                If Not _LabelAnrechnung1 Is Nothing Then
                    anr1 = RVG_GKG_Base.XVal(_LabelAnrechnung1.Text)
                End If
                If Not _LabelAnrechnung2 Is Nothing Then
                    anr2 = RVG_GKG_Base.XVal(_LabelAnrechnung2.Text)
                End If
                Zwischensumme += Math.Abs(anr1)
                Zwischensumme += Math.Abs(anr2)
                Dim result As Double = Math.Round(0.2 * Zwischensumme, 2, MidpointRounding.AwayFromZero)
                If result > 20 Then
                    result = 20
                End If
                _Value = result
            Else
                Dim Faktor As Decimal = _SpinEdit.Value
                Dim SelectedIndex As Integer = _cboVersion.SelectedIndex
                ' Every other fee comes from the RVG table selected by the combo box index, with
                ' the spin value as factor; an index of -1 with nothing selected is passed through
                ' unchanged.
                _Value = RVG.Instance.RVG_Gebuehren(Streitwert, SelectedIndex, Faktor)
            End If
        Else
            _Value = 0
        End If

        ' Formats Value rather than _Value, so deductions appear negative and unchecked lines show
        ' 0.00.
        _OutputLabel.Text = Format(Value, "#,##0.00") ' CurrThreadDe -> will decimal-point

        If Not _initializing Then
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End If
    End Sub

    Private Sub SetEnabled() ' enable / Disable Output
        ' Only the inputs and the output are disabled; the checkbox stays usable so the line can
        ' be switched back on.
        SpinButton.Enabled = CheckBox.Checked
        _StreitWertTextbox.Enabled = CheckBox.Checked
        OutputLabel.Enabled = CheckBox.Checked
    End Sub

    ''' <summary>
    ''' One handler serves four events; only a checkbox change also updates the enabled state before
    ''' recalculating.
    ''' </summary>
    Private Sub _cboVersion_SelectedValueChanged(sender As Object, e As EventArgs) Handles _cboVersion.SelectedValueChanged, _StreitWertTextbox.TextChanged, _SpinEdit.ValueChanged, _CheckBox.CheckedChanged
        If sender Is CheckBox Then
            SetEnabled()
        End If
        Calculate()
    End Sub

    Private Sub SetDefaultFactor()
        Dim Instanz As RVG.InstanzEnum = _InstanzController.Value
        Dim MyFaktor As Decimal = RVG.Instance.RvgGebuehrFaktor(Gebühr, Instanz)
        ' Overwrites any factor entered by hand whenever the instance changes; a different value
        ' fires the spin edit's ValueChanged and so a recalculation.
        _SpinEdit.Value = MyFaktor
    End Sub

    Private Sub _cboInstanz_SelectedValueChanged(sender As Object, e As EventArgs) Handles _InstanzController.ValueChanged
        SetDefaultFactor()
        SetCheck()
        ' An explicit recalculation is needed because the factor and the check state may both be
        ' unchanged, in which case neither setter fires an event.
        Calculate()
    End Sub

    Public Instanz As RVG.InstanzEnum

    Private _initializing As Boolean = True

    ''' <summary>
    ''' Labels of other lines feed this line, so a change there ripples through dependent
    ''' controllers in turn.
    ''' </summary>
    Private Sub _LabelAnrechnung1_TextChanged(sender As Object, e As EventArgs) Handles _LabelAnrechnung2.TextChanged, _LabelAnrechnung1.TextChanged, _LabelZwischensumme.TextChanged
        Calculate()
    End Sub
End Class
