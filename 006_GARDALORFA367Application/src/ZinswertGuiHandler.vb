Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.FA367.DocServer

''' <summary>
''' Beschreibung zu ZinswertGuiHandler.
''' </summary>
Public Class ZinswertGuiHandler
    ''' <summary>
    ''' Controls owned by the form; this class only binds them to one InterestedAmount and keeps
    ''' their enabled and checked states consistent with it.
    ''' </summary>
    Private WithEvents _rad0Percent As RadioButton
    Private WithEvents _rad5Percent As RadioButton
    Private WithEvents _rad8Percent As RadioButton
    Private WithEvents _rad9Percent As RadioButton
    Private WithEvents _radUserDefined As RadioButton
    Private WithEvents _chkEZB As CheckBox
    Private WithEvents _numPercentage As NumericUpDown
    Private _lblPercent As Label
    Private WithEvents _Zinswert As InterestedAmount
    ''' <summary>
    ''' Re-entrancy guard. It is True while code writes to the controls, so the CheckedChanged and
    ''' InterestChanged handlers ignore the changes this class causes itself.
    ''' </summary>
    Private _SettingValues As Boolean

    ''' <summary>
    ''' Fills the controls from Zinsen at once. So Zinsen must not be Nothing, and numUD's Minimum
    ''' and Maximum must include its rate, or setting Value throws.
    ''' </summary>
    Public Sub New(ByVal Zinsen As InterestedAmount,
                   ByVal rad0 As RadioButton, ByVal rad5 As RadioButton, ByVal rad8 As RadioButton, ByVal rad9 As RadioButton,
                   ByVal radUDF As RadioButton,
                   ByVal chk_ezb As CheckBox, ByVal numUD As NumericUpDown, ByVal pLblPercent As Label)
        _rad0Percent = rad0
        _rad5Percent = rad5
        _rad8Percent = rad8
        _rad9Percent = rad9
        _radUserDefined = radUDF
        _chkEZB = chk_ezb
        _numPercentage = numUD
        _lblPercent = pLblPercent
        _Zinswert = Zinsen
        LoadData()
    End Sub

    ''' <summary>
    ''' Assigning a new amount reloads every control from it. Through WithEvents, the
    ''' InterestChanged handler moves to the new object.
    ''' </summary>
    Public Property InterestedAmount() As InterestedAmount
        Get
            Return _Zinswert
        End Get
        Set(ByVal value As InterestedAmount)
            _Zinswert = value
            LoadData()
        End Set
    End Property

    Public ReadOnly Property lblPercent As Label
        Get
            Return _lblPercent
        End Get
    End Property

    Public ReadOnly Property numPercentage() As NumericUpDown
        Get
            Return _numPercentage
        End Get
    End Property

    Public ReadOnly Property chkEZB() As CheckBox
        Get
            Return _chkEZB
        End Get
    End Property

    Public ReadOnly Property RadUserDefined() As RadioButton
        Get
            Return _radUserDefined
        End Get
    End Property

    Public ReadOnly Property Rad9Percent() As RadioButton
        Get
            Return _rad9Percent
        End Get
    End Property

    Public ReadOnly Property Rad8Percent() As RadioButton
        Get
            Return _rad8Percent
        End Get
    End Property

    Public ReadOnly Property Rad5Percent() As RadioButton
        Get
            Return _rad5Percent
        End Get
    End Property

    Public ReadOnly Property Rad0Percent() As RadioButton
        Get
            Return _rad0Percent
        End Get
    End Property

    ''' <summary>
    ''' Maps the stored amount onto the controls. In EZB mode, a rate of exactly 5, 8 or 9 selects
    ''' the matching preset and locks both the numeric field and the EZB box. Any other EZB rate,
    ''' e.g. 6.5, selects user-defined with EZB ticked and both controls editable. In any other
    ''' mode, 0 selects the 0 % button. Any other rate, e.g. 4, selects user-defined with EZB
    ''' unticked. The label is left alone, because checkEnabled is skipped while the guard is set.
    ''' </summary>
    Private Sub LoadData()
        _SettingValues = True
        ' The numeric field always receives the stored rate, even when a preset is chosen, so
        ' switching to user-defined starts from the current value.
        numPercentage.Value = _Zinswert.InterestRateValue
        If _Zinswert.InterestType = InterestValue.InterestModeEnum.EZB Then
            chkEZB.Checked = True
            If _Zinswert.InterestRateValue = CDec(5) Then
                Rad9Percent.Checked = False
                Rad5Percent.Checked = True
                Rad8Percent.Checked = False
                Rad0Percent.Checked = False
                RadUserDefined.Checked = False
                numPercentage.Enabled = False
                chkEZB.Enabled = False
            ElseIf _Zinswert.InterestRateValue = CDec(8) Then
                Rad9Percent.Checked = False
                Rad8Percent.Checked = True
                Rad5Percent.Checked = False
                Rad0Percent.Checked = False
                RadUserDefined.Checked = False
                numPercentage.Enabled = False
                chkEZB.Enabled = False
            ElseIf _Zinswert.InterestRateValue = CDec(9) Then
                Rad9Percent.Checked = True
                Rad8Percent.Checked = False
                Rad5Percent.Checked = False
                RadUserDefined.Checked = False
                numPercentage.Enabled = False
                Rad0Percent.Checked = False
                chkEZB.Enabled = False
            Else
                Rad0Percent.Checked = False
                Rad9Percent.Checked = False
                Rad8Percent.Checked = False
                Rad5Percent.Checked = False
                RadUserDefined.Checked = True
                numPercentage.Enabled = True
                chkEZB.Enabled = True
            End If
        Else
            chkEZB.Checked = False
            Rad8Percent.Checked = False
            Rad5Percent.Checked = False
            Rad9Percent.Checked = False
            If _Zinswert.InterestRateValue = CDec(0) Then
                RadUserDefined.Checked = False
                _rad0Percent.Checked = True
                numPercentage.Enabled = False
                chkEZB.Enabled = False
            Else
                _rad0Percent.Checked = False
                RadUserDefined.Checked = True
                numPercentage.Enabled = True
                chkEZB.Enabled = True
            End If
        End If
        _SettingValues = False
    End Sub

    ''' <summary>
    ''' Only the user-defined choice allows a free rate and the EZB option; every preset disables
    ''' the field, its label and the EZB box. EZB's check state is kept, and SaveData ignores it
    ''' whenever a preset is selected.
    ''' </summary>
    Private Sub checkEnabled()
        If RadUserDefined.Checked Then
            numPercentage.Enabled = True
            lblPercent.Enabled = True
            chkEZB.Enabled = True
        Else
            numPercentage.Enabled = False
            lblPercent.Enabled = False
            chkEZB.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Writes the selection back to the bound amount in a fixed precedence. The 5, 8 and 9 %
    ''' presets are stored as variable rates and 0 % as fixed. Otherwise the numeric value is stored
    ''' as variable when EZB is ticked, and as fixed when it is not. For example, user-defined 4.5
    ''' with EZB ticked calls SetVariableInterestRate(4.5). The guard is not set here, so an
    ''' InterestChanged raised by these calls reloads the controls.
    ''' </summary>
    Public Sub SaveData()
        With _Zinswert
            If Rad5Percent.Checked Then
                .SetVariableInterestRate(5)
            ElseIf Rad8Percent.Checked Then
                .SetVariableInterestRate(8)
            ElseIf Rad9Percent.Checked Then
                .SetVariableInterestRate(9)
            ElseIf _rad0Percent.Checked Then
                .SetFixedInterestRate(0)
            ElseIf chkEZB.Checked Then
                .SetVariableInterestRate((numPercentage.Value))
            Else
                .SetFixedInterestRate(numPercentage.Value)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Uses the same precedence as SaveData but writes into another InterestValue. Its events are
    ''' not watched, so the controls are not reloaded afterwards.
    ''' </summary>
    Public Sub SaveDataTo(ByVal Buchung As DocServer.InterestValue)
        With Buchung
            If Rad5Percent.Checked Then
                .SetVariableInterestRate(5)
            ElseIf Rad8Percent.Checked Then
                .SetVariableInterestRate(8)
            ElseIf Rad9Percent.Checked Then
                .SetVariableInterestRate(9)
            ElseIf _rad0Percent.Checked Then
                .SetFixedInterestRate(0)
            ElseIf chkEZB.Checked Then
                .SetVariableInterestRate((numPercentage.Value))
            Else
                .SetFixedInterestRate(numPercentage.Value)
            End If
        End With
    End Sub

    ''' <summary>
    ''' Runs for both the button being checked and the one being unchecked. Calls made during
    ''' LoadData are skipped. The flag is set around checkEnabled and then restored.
    ''' </summary>
    Private Sub rad_CheckedChanged(sender As Object, e As EventArgs) Handles _rad5Percent.CheckedChanged, _rad8Percent.CheckedChanged, _rad9Percent.CheckedChanged, _radUserDefined.CheckedChanged, _rad0Percent.CheckedChanged
        Dim cSetting As Boolean = _SettingValues
        If _SettingValues = False Then
            _SettingValues = True
            checkEnabled()
            _SettingValues = cSetting
        End If
    End Sub

    ''' <summary>
    ''' Keeps the controls in sync when the amount is changed elsewhere; it is ignored while this
    ''' class is writing values itself.
    ''' </summary>
    Private Sub _Zinswert_InterestChanged(sender As Object, e As EventArgs) Handles _Zinswert.InterestChanged
        If _SettingValues = False Then
            LoadData()
        End If
    End Sub
End Class
