' A WinForms user control edits the interest setting of one booking. Initialize hands it a
' document and a booking, and LoadData maps the booking's interest mode and rate onto the radio
' buttons, the EZB check box and the numeric field. A ZinswertGuiHandler built over those controls
' later writes the choice back through SaveData, so Initialize must run before SaveData.
' CheckValue flags risky input, and key-ups from several controls are re-raised as Key_up.
Imports GARDALOR.FA367.DocServer

Public Class ucEditInterestChange

    Private _Zinshandler As ZinswertGuiHandler
    Private _buchung As InterestedAmount
    Private _Document As Document
    Private _BackColorOK As Color
    ''' <summary>
    ''' The designer's panel colour is saved here so CheckValue can restore it after a warning.
    ''' </summary>
    Public Sub New()

        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.
        _BackColorOK = PanelVerzinsung.BackColor
    End Sub

    Public Sub Initialize(ByVal document As Document, ByVal buchung As InterestedAmount)

        ' The check compares references, so passing the same booking again skips reloading and
        ' keeps the user's edits; the document is then not replaced either.
        If Not _buchung Is buchung Then
            _Document = document
            LoadData(buchung)
        End If

    End Sub

    Public Property Title As String
        Get
            Return grpVerzinsung.Text
        End Get
        Set(value As String)
            grpVerzinsung.Text = value
        End Set
    End Property

    Private Sub LoadData(ByVal buchung As InterestedAmount)
        _buchung = buchung
        ' A new handler is built on every load, bound to the same controls.
        _Zinshandler = New ZinswertGuiHandler(_buchung, RadZinslos, radZinsen5Percent, radZinsen8percent, radZinsen9percent, radZinsenUserDefined, chkZinsenEZB, numZinsenPercentage, lblFKPercent)
        With buchung
            ' With EZB mode and a non-zero rate, 5, 8 and 9 select fixed buttons and lock the
            ' field; any other rate, e.g. 3.5, selects user-defined and unlocks it.
            If .InterestType = InterestValue.InterestModeEnum.EZB AndAlso .InterestRateValue <> 0 Then
                chkZinsenEZB.Checked = True

                If .InterestRateValue = 5 Then

                    radZinsen5Percent.Checked = True
                    numZinsenPercentage.Enabled = False
                ElseIf .InterestRateValue = 8 Then

                    radZinsen8percent.Checked = True
                    numZinsenPercentage.Enabled = False
                ElseIf .InterestRateValue = 9 Then
                    radZinsen9percent.Checked = True
                    numZinsenPercentage.Enabled = False
                ElseIf .InterestRateValue = 0 Then
                    .InterestType = InterestValue.InterestModeEnum.None
                    RadZinslos.Checked = True

                Else

                    radZinsenUserDefined.Checked = True
                    numZinsenPercentage.Enabled = True
                End If
            Else
                ' Outside EZB mode, only a zero rate or mode None selects a button here.
                chkZinsenEZB.Checked = False
                My.Application.DoEvents()
                If .InterestRateValue = 0 Or .InterestType = InterestValue.InterestModeEnum.None Then
                    RadZinslos.Checked = True
                    My.Application.DoEvents()
                    RadZinslos.Checked = True  'und nochmal...
                End If

            End If
            ' This runs in every case, and a rate outside the field's Minimum and Maximum makes
            ' the assignment throw.
            numZinsenPercentage.Value = .InterestRateValue
        End With
        CheckValue()
    End Sub

    Private Sub btnSollstellungenAuswaehlen2_Click(sender As System.Object, e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Setting this swaps the booking without rebuilding the handler or the controls.
    ''' </summary>
    Public Property posting As InterestedAmount
        Get
            Return _buchung
        End Get
        Set(value As InterestedAmount)
            _buchung = value
        End Set
    End Property

    Public Sub SaveData(ByVal Buchung As Posting)
        _Zinshandler.SaveDataTo(Buchung)
    End Sub

    Public Event Key_up(ByVal sender As Object, ByVal e As KeyEventArgs)
    ''' <summary>
    ''' The 9-percent and no-interest buttons are not listed, so their key-ups are not forwarded.
    ''' </summary>
    Private Sub chkZinsenEZB_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles _
        numZinsenPercentage.KeyUp, _
        chkZinsenEZB.KeyUp, _
        radZinsenUserDefined.KeyUp, _
        radZinsen5Percent.KeyUp, _
        radZinsen8percent.KeyUp

        RaiseEvent Key_up(Me, e)
    End Sub

    Private Sub CheckValue()
        ' For example, user-defined with 0 and EZB checked turns the panel red; a rate of 0.5
        ' clears it.
        If Me.radZinsenUserDefined.Checked AndAlso Me.numZinsenPercentage.Value <= 0 AndAlso Me.chkZinsenEZB.Checked Then
            PanelVerzinsung.BackColor = Color.Red
            ToolTip1.SetToolTip(PanelVerzinsung, "Sie haben als Zinssatz 0% über Basiszins ausgewählt. Dieser kann durchaus NEGATIV werden. Dies ist sicher nicht gewollt!")
            ToolTip1.SetToolTip(numZinsenPercentage, "Sie haben als Zinssatz 0% über Basiszins ausgewählt. Dieser kann durchaus NEGATIV werden. Dies ist sicher nicht gewollt!")
            ToolTip1.SetToolTip(chkZinsenEZB, "Sie haben als Zinssatz 0% über Basiszins ausgewählt. Dieser kann durchaus NEGATIV werden. Dies ist sicher nicht gewollt!")
        Else
            PanelVerzinsung.BackColor = _BackColorOK
            ToolTip1.SetToolTip(PanelVerzinsung, "")
            ToolTip1.SetToolTip(numZinsenPercentage, "")
            ToolTip1.SetToolTip(chkZinsenEZB, "")
        End If
    End Sub

    Private Sub numZinsenPercentage_ValueChanged(sender As Object, e As EventArgs) Handles numZinsenPercentage.ValueChanged, _
        chkZinsenEZB.CheckedChanged, _
        radZinsenUserDefined.CheckedChanged

        CheckValue()

    End Sub
End Class
