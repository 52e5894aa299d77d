''' <summary>
''' Instalment plan calculator: splits the open amount of the active statement into rates of a
''' chosen size, due every n months from the first date, and shows the plan. OK adds the plan to
''' the statement as automatic (regular) payment postings; the last, smaller rate becomes a one-off
''' posting of its own.
''' </summary>
Public Class dxRateBerechnen
    Inherits Form

    Private Const MaxRaten As Integer = 600

    Private ReadOnly numGesamt As New NumericUpDown
    Private ReadOnly numRate As New NumericUpDown
    Private ReadOnly dtpErsteRate As New DateTimePicker
    Private ReadOnly numAlle As New NumericUpDown
    Private WithEvents btnBerechnen As New Button
    Private ReadOnly lvPlan As New ListView
    Private ReadOnly lblErgebnis As New Label
    Private WithEvents btnOK As New Button
    Private ReadOnly btnCancel As New Button

    ''' <summary>
    ''' Due dates and amounts of the last calculation.
    ''' </summary>
    Private ReadOnly _Termine As New List(Of Date)
    Private ReadOnly _Betraege As New List(Of Decimal)

    Public Sub New()
        Me.Text = "Ratenzahlungsplan berechnen"
        Me.StartPosition = FormStartPosition.CenterParent
        Me.MinimizeBox = False
        Me.ShowInTaskbar = False
        Me.ClientSize = New Size(520, 520)

        Dim y As Integer = 12
        AddLabel("Offener Betrag (€)", y)
        SetupAmount(numGesamt, y)
        y += 30
        AddLabel("Ratenhöhe (€)", y)
        SetupAmount(numRate, y)
        y += 30
        AddLabel("Erste Rate am", y)
        dtpErsteRate.Format = DateTimePickerFormat.Short
        dtpErsteRate.SetBounds(160, y, 120, 22)
        y += 30
        AddLabel("Rate alle ... Monate", y)
        numAlle.Minimum = 1
        numAlle.Maximum = 12
        numAlle.Value = 1
        numAlle.SetBounds(160, y, 60, 22)
        btnBerechnen.Text = "&Berechnen"
        btnBerechnen.SetBounds(396, y - 2, 112, 26)

        lvPlan.View = View.Details
        lvPlan.FullRowSelect = True
        lvPlan.GridLines = True
        lvPlan.Columns.Add("Nr.", 50, HorizontalAlignment.Right)
        lvPlan.Columns.Add("fällig am", 110)
        lvPlan.Columns.Add("Rate", 120, HorizontalAlignment.Right)
        lvPlan.Columns.Add("Rest danach", 140, HorizontalAlignment.Right)
        lvPlan.SetBounds(12, 140, 496, 300)
        lvPlan.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        lblErgebnis.SetBounds(12, 446, 496, 34)
        lblErgebnis.Anchor = AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right

        btnOK.Text = "Als automatische Buchungen übernehmen"
        btnOK.SetBounds(160, 484, 240, 28)
        btnOK.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        btnCancel.Text = "Abbrechen"
        btnCancel.DialogResult = DialogResult.Cancel
        btnCancel.SetBounds(408, 484, 100, 28)
        btnCancel.Anchor = AnchorStyles.Bottom Or AnchorStyles.Right
        Me.CancelButton = btnCancel
        Me.Controls.AddRange(New Control() {dtpErsteRate, numAlle, btnBerechnen, lvPlan, lblErgebnis, btnOK, btnCancel})
    End Sub

    Private Sub AddLabel(ByVal text As String, ByVal y As Integer)
        Me.Controls.Add(New Label With {.Text = text, .AutoSize = True, .Location = New Point(12, y + 3)})
    End Sub

    Private Sub SetupAmount(ByVal num As NumericUpDown, ByVal y As Integer)
        num.DecimalPlaces = 2
        num.Minimum = 0
        num.Maximum = 100000000
        num.ThousandsSeparator = True
        num.TextAlign = HorizontalAlignment.Right
        num.SetBounds(160, y, 120, 22)
        Me.Controls.Add(num)
    End Sub

    Private ReadOnly Property ActiveDocument As Document
        Get
            If My.Application.Session Is Nothing Then Return Nothing
            Return My.Application.Session.ActiveDocument
        End Get
    End Property

    ''' <summary>
    ''' Starts with the open amount of the statement, twelve monthly rates rounded up to whole euros
    ''' and the first rate on the first of next month.
    ''' </summary>
    Private Sub dxRateBerechnen_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim doc As Document = Me.ActiveDocument
        If doc IsNot Nothing Then
            numGesamt.Value = Math.Min(numGesamt.Maximum, Math.Max(0D, Math.Round(doc.SumOverall(), 2)))
        End If
        numRate.Value = Math.Min(numRate.Maximum, Math.Ceiling(numGesamt.Value / 12D))
        dtpErsteRate.Value = New Date(Today.Year, Today.Month, 1).AddMonths(1)
        btnOK.Enabled = doc IsNot Nothing
        Berechnen()
    End Sub

    Private Sub btnBerechnen_Click(sender As Object, e As EventArgs) Handles btnBerechnen.Click
        Berechnen()
    End Sub

    ''' <summary>
    ''' Fills the plan. The due dates follow the same rule as the automatic postings
    ''' (Repitition.SetNextCycle), so the plan shows the dates the postings will get. Rows are
    ''' coloured as past, today or future entries (options, Ratenzahlungsplan).
    ''' </summary>
    Private Function Berechnen() As Boolean
        _Termine.Clear()
        _Betraege.Clear()
        lvPlan.Items.Clear()
        Dim gesamt As Decimal = numGesamt.Value
        Dim rate As Decimal = numRate.Value
        If gesamt <= 0 OrElse rate <= 0 Then
            lblErgebnis.Text = "Bitte geben Sie einen offenen Betrag und eine Ratenhöhe größer 0 ein."
            Return False
        End If
        Dim anzahl As Integer = CInt(Math.Ceiling(gesamt / rate))
        If anzahl > MaxRaten Then
            lblErgebnis.Text = "Mit dieser Ratenhöhe wären es mehr als " & MaxRaten.ToString & " Raten. Bitte wählen Sie eine höhere Rate."
            Return False
        End If

        Dim rep As New Repitition
        rep.NextDate = dtpErsteRate.Value.Date
        rep.Cycle = DateInterval.Month
        rep.CycleUnits = CInt(numAlle.Value)
        Dim rest As Decimal = gesamt
        For i As Integer = 1 To anzahl
            Dim betrag As Decimal = Math.Min(rate, rest)
            rest -= betrag
            _Termine.Add(rep.NextDate)
            _Betraege.Add(betrag)

            Dim item As New ListViewItem(i.ToString)
            item.SubItems.Add(Format(rep.NextDate, "dd.MM.yyyy"))
            item.SubItems.Add(Format(betrag, "#,##0.00"))
            item.SubItems.Add(Format(rest, "#,##0.00"))
            If rep.NextDate < Today Then
                item.BackColor = My.Settings.Ratenzahlungsplan_PastEntriesColor
            ElseIf rep.NextDate = Today Then
                item.BackColor = My.Settings.Ratenzahlungsplan_CurrentEntriesColor
            Else
                item.BackColor = My.Settings.Ratenzahlungsplan_FutureEntriesColor
            End If
            lvPlan.Items.Add(item)
            rep.SetNextCycle()
        Next
        lblErgebnis.Text = anzahl.ToString & " Raten, letzte Rate von " & Format(_Betraege(anzahl - 1), "#,##0.00") & " € am " &
            Format(_Termine(anzahl - 1), "dd.MM.yyyy") & ". Zinsen, die bis dahin noch anfallen, sind nicht enthalten."
        Return True
    End Function

    ''' <summary>
    ''' Adds the equal rates as one automatic payment posting ending with the last equal rate, and a
    ''' smaller last rate as a one-off automatic posting (0 cycle units), as the posting editor does
    ''' for a single future posting.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Dim doc As Document = Me.ActiveDocument
        If doc Is Nothing OrElse Not Berechnen() Then Exit Sub
        Dim rate As Decimal = numRate.Value
        Dim anzahl As Integer = _Termine.Count
        Dim anzahlVoll As Integer = If(_Betraege(anzahl - 1) = rate, anzahl, anzahl - 1)

        If anzahlVoll > 0 Then
            Dim rp As RegularPosting = PostingFactory.CreateEmptyRegularPosting(doc)
            rp.PostingType = PostingEnums.PostingTypeEnum.Zahlung
            rp.Amount = rate
            rp.Text = "Rate"
            rp.Date = _Termine(0)
            With rp.Repitition
                .NextDate = _Termine(0)
                .Cycle = DateInterval.Month
                .CycleUnits = CInt(numAlle.Value)
                .LastDate = _Termine(anzahlVoll - 1)
                .Active = True
            End With
            doc.RegularPostings.Add(rp)
        End If
        If anzahlVoll < anzahl Then
            Dim rp As RegularPosting = PostingFactory.CreateEmptyRegularPosting(doc)
            rp.PostingType = PostingEnums.PostingTypeEnum.Zahlung
            rp.Amount = _Betraege(anzahl - 1)
            rp.Text = "Rate (Rest)"
            rp.Date = _Termine(anzahl - 1)
            With rp.Repitition
                .NextDate = _Termine(anzahl - 1)
                .Cycle = DateInterval.Month
                .CycleUnits = 0
                .Active = True
            End With
            doc.RegularPostings.Add(rp)
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub

End Class
