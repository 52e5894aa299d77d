''' <summary>
''' Base wizard page dialog. The Step setting decides whether Previous is shown and whether Next
''' reads "OK". Each button click calls overridable hooks that derived pages fill in, with SaveData
''' first and then NextStep, Finish, PreviousStep, Apply or Cancel; it records FormResult, sets
''' DialogResult and hides the form. Once its content is placed, a derived page calls
''' LayoutAbschliessen, which sets the client height and right-aligns the four buttons in one row
''' below that content. Spacing is given in logical units and scaled, or left as is under Mono. The
''' caption is built from the application title plus Title, and layout stages are logged through
''' WizardLayoutLog.
''' </summary>
Public Class frmWizard
    Public Enum WizardStep
        OnlyStep
        FirstStep
        IntermediateStep
        LastStep
    End Enum

    Public Sub New()
        MyBase.New()

        Me.InitializeComponent()

    End Sub

    ''' <summary>
    ''' Bereitet alles für die Formularanzeige vor
    ''' </summary>
    ''' <param name="pForm"></param>
    ''' <remarks></remarks>
    Public Sub InitializeButtons(ByVal pForm As System.Windows.Forms.Form)

        ' pForm is not used here; the caption becomes "AppTitle - Title", or just Title when the
        ' application title is empty.
        Me.Text = CStr(IIf(My.Application.Info.Title <> "", My.Application.Info.Title & " - ", "")) & Me.Title

    End Sub

    ''' <summary>Führt die Standard-Ausrichtung der Knöpfe nach..., zurück, übernehmen, abbrechen durch.
    ''' Dafür sind die Formular-Properties btnPrevious, btnNext usw als Hülle darüberzustülpen.</summary>
    ''' <param name="inhaltUnterkante">Alle nicht-Knöpfe sollten spätestens hier (inkl. Randabstand) enden.</param>
    ''' <returns>Oberkante neue Buttons aus Formular-Sicht.</returns>
    ''' <remarks></remarks>
    Public Function LayoutAbschliessen(ByVal inhaltUnterkante As Integer) As Integer
        ' Worked example: with inhaltUnterkante 200 at 100% scaling, abstandDlg is 12, so the
        ' buttons sit at top 212. With a 23-pixel Cancel button the client height becomes 212 + 23
        ' + 12 = 247.
        Dim abstandDlg As Integer = Geraeteeinheiten(12)
        Dim knopfOberkante As Integer = inhaltUnterkante + abstandDlg
        WizardLayoutLog.Protokolliere(Me, "LayoutAbschliessen - vorher", "Parameter inhaltUnterkante : " & _
            inhaltUnterkante.ToString & vbNewLine & "Abstand (12 logisch)       : " & abstandDlg.ToString & vbNewLine & _
            "geplante Oberkante Buttons : " & knopfOberkante.ToString)

        ' Fenstergröße evtl. anpassen
        Me.ClientSize = New Size(Me.ClientSize.Width, knopfOberkante + Me.btnCancel.Height + abstandDlg)

        ' Standard-Umformatierung des Weiter etc Knopf-Streifen
        ' Die Top-Eigenschaften setzen
        Me.btnPrevious.Top = knopfOberkante
        Me.btnNext.Top = knopfOberkante
        Me.btnApply.Top = knopfOberkante
        Me.btnCancel.Top = knopfOberkante

        ' abstandRaender is only used when no content edge is found.
        Dim abstandRaender As Integer = Geraeteeinheiten(12)
        Dim abstandKnoepfe As Integer = Geraeteeinheiten(1)  ' nur noch Grauzone zwischen beiden hohen Knöpfen
        ' wenn etwas die Form "breiter" macht, dann sollten die Buttons unbedingt mitwandern!
        Dim inhaltRechueberRand As Integer = InhaltRechteKante()
        ' A result of 0 means no visible non-button child was found, so Cancel is placed 12
        ' logical units from the right client edge.
        If inhaltRechueberRand <= 0 Then
            inhaltRechueberRand = Me.ClientSize.Width - abstandRaender
        End If
        ' dann die Left-Eigenschaften setzen
        Me.btnCancel.Left = inhaltRechueberRand - Me.btnCancel.Width
        Me.btnApply.Left = Me.btnCancel.Left - abstandKnoepfe - Me.btnApply.Width
        Me.btnNext.Left = Me.btnApply.Left - abstandKnoepfe - Me.btnNext.Width
        Me.btnPrevious.Left = Me.btnNext.Left - abstandKnoepfe - Me.btnPrevious.Width

        WizardLayoutLog.Protokolliere(Me, "LayoutAbschliessen - nachher", "Bezugskante rechts         : " & inhaltRechueberRand.ToString)

        Return knopfOberkante
    End Function

    ' LogicalToDeviceUnits, which Mono lacks: there the logical units stay as they are. The call
    ' sits in a method of its own, as Mono throws when it compiles the method that holds it.
    Private Function Geraeteeinheiten(ByVal logisch As Integer) As Integer
        ' Only MissingMethodException is absorbed; any other exception from the scaling call
        ' propagates.
        Try
            Return LogischZuGeraet(logisch)
        Catch ex As MissingMethodException
            Return logisch
        End Try
    End Function

    Private Function LogischZuGeraet(ByVal logisch As Integer) As Integer
        Return LogicalToDeviceUnits(logisch)
    End Function

    Private Function InhaltRechteKante() As Integer
        Dim maxWert As Integer = 0

        ' Only direct children of the form are scanned, so nested controls count through their
        ' container's bounds. The four buttons are excluded so their earlier positions never feed
        ' back into the reference edge.
        For Each ctl As System.Windows.Forms.Control In Me.Controls
            If ctl.Visible AndAlso ctl IsNot btnPrevious AndAlso ctl IsNot btnNext AndAlso ctl IsNot btnApply AndAlso ctl IsNot btnCancel Then
                If ctl.Right > maxWert Then maxWert = ctl.Right
            End If
        Next

        Return maxWert

    End Function

    Protected Overrides Sub OnShown(ByVal e As System.EventArgs)
        MyBase.OnShown(e)
        WizardLayoutLog.Protokolliere(Me, "Shown - Endzustand", "")
    End Sub

    Protected Friend Overridable Sub GetSize()
        ' Copies the outer form size, not the client size, into the Friend fields below.
        _Width = Me.Width
        _Height = Me.Height
    End Sub

    Private _Step As WizardStep

    Public Property [Step]() As WizardStep
        Set(ByVal value As WizardStep)
            _Step = value
            ' The Next text is reset first so that leaving OnlyStep or LastStep restores the
            ' default caption; Apply's visibility is never touched.
            btnNext.Text = ">> &Weiter >>"

            Select Case _Step
                Case WizardStep.FirstStep, WizardStep.OnlyStep
                    btnPrevious.Visible = False
                    btnNext.Visible = True
                    If _Step = WizardStep.OnlyStep Then
                        btnNext.Text = "OK"
                    End If
                Case WizardStep.LastStep
                    btnPrevious.Visible = True
                    btnNext.Visible = True
                    btnNext.Text = "OK"
                Case WizardStep.IntermediateStep
                    btnPrevious.Visible = True
                    btnNext.Visible = True
            End Select
            ' Refreshes the caption after a step change.
            Me.InitializeButtons(Me)
            WizardLayoutLog.Protokolliere(Me, "Konstruktor - nach Zuweisung von Step", "")
        End Set
        Get
            Return _Step
        End Get
    End Property


    Private _Title As String

    Public Property Title() As String
        Set(ByVal value As String)
            _Title = value
            Me.Text = CStr(IIf(My.Application.Info.Title <> "", My.Application.Info.Title & " - ", "")) & Me.Title
        End Set
        Get
            Return _Title
        End Get
    End Property

    Private _FormResult As GARDALOR.FA367.Application.Interfaces.ResultButton
    ''' <summary>
    ''' Set by the click handlers, so a caller can tell Previous from Cancel after ShowDialog, since
    ''' both return DialogResult.Cancel.
    ''' </summary>
    Public Property FormResult() As GARDALOR.FA367.Application.Interfaces.ResultButton
        Get
            Return _FormResult
        End Get
        Set(ByVal value As GARDALOR.FA367.Application.Interfaces.ResultButton)
            _FormResult = value
        End Set
    End Property

    Friend _Width As Int32
    Friend _Height As Int32

    Private Sub btnNext_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNext.Click
        ' The page's data is saved before the result is set and before Finish or NextStep runs.
        Me.SaveData()
        Me.DialogResult = Windows.Forms.DialogResult.OK

        ' OnlyStep and LastStep end the wizard with btnFinish; FirstStep and IntermediateStep
        ' report btnNext.
        Select Case Me.Step
            Case WizardStep.OnlyStep, WizardStep.LastStep
                Me.FormResult = Interfaces.ResultButton.btnFinish
                Me.Finish()
            Case Else
                Me.FormResult = Interfaces.ResultButton.btnNext
                Me.NextStep()
        End Select
        Me.Hide()

    End Sub

    Private Sub btnPrevious_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        Me.SaveData()
        ' A DialogResult closes the dialog as Next and Cancel do; hidden without one, Mono never
        ' re-enables the windows ShowDialog disabled. ShowDialog returns Cancel, as it did.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.FormResult = Interfaces.ResultButton.btnPrevious
        Me.PreviousStep()
        Me.Hide()
    End Sub

    Private Sub btnApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnApply.Click
        ' Apply saves and applies but leaves the dialog open and FormResult unchanged.
        Me.SaveData()
        Me.Apply()
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' No SaveData here, so edits on the page are not saved on cancel.
        Me.FormResult = Interfaces.ResultButton.btnCancel
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        ' DialogResult is already Cancel before the hook, so an override that skips the base call
        ' still closes with Cancel.
        Me.Cancel()
        Me.Hide()
    End Sub

    ''' <summary>
    ''' The default is empty; derived pages override this to write their fields back before any step
    ''' change.
    ''' </summary>
    Public Overridable Sub SaveData()

    End Sub

    Public Overridable Sub NextStep()

    End Sub

    Public Overridable Sub PreviousStep()

    End Sub

    Public Overridable Sub Apply()

    End Sub

    Public Overridable Sub Finish()

    End Sub

    Public Overridable Sub Cancel()
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
    End Sub
End Class
