''' <summary>
''' Interest calculator of the posting editor: interest on an amount at a fixed rate or at a rate
''' over the base rate (split at every base-rate change) for a period, counted with the day method
''' of the statement. "Übernehmen" hands amount and text to the editor (InsertValue). The calculator
''' is open from the start for manual-interest postings, otherwise it opens with its button
''' (PanelShown).
''' </summary>
Public Class ucEditAddInterest
    Inherits UserControl

    Public Class ZinsrechnerEventArgs
        Inherits EventArgs
        Public ReadOnly Property Value As String
        Public ReadOnly Property Text As String

        Public Sub New(ByVal value As String, ByVal text As String)
            Me.Value = value
            Me.Text = text
        End Sub
    End Class

    Public Event InsertValue(ByVal sender As Object, ByVal e As ZinsrechnerEventArgs)
    Public Event PanelShown(ByVal sender As Object, ByVal e As EventArgs)

    Private WithEvents btnShow As New Button
    Private ReadOnly grpRechner As New GroupBox
    Private WithEvents numBetrag As New NumericUpDown
    Private WithEvents numZinssatz As New NumericUpDown
    Private WithEvents chkUeberBasis As New CheckBox
    Private WithEvents dtpVon As New DateTimePicker
    Private WithEvents dtpBis As New DateTimePicker
    Private ReadOnly lblErgebnis As New Label
    Private WithEvents btnUebernehmen As New Button

    Private _Document As Document
    Private _Posting As JournalPosting
    Private _Zinsen As Decimal

    Public Sub New()
        Me.Size = New Size(658, 202)
        btnShow.Text = "&Zinsrechner ..."
        btnShow.SetBounds(4, 4, 130, 26)

        grpRechner.Text = "Zinsrechner"
        grpRechner.SetBounds(0, 0, 658, 202)
        grpRechner.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        grpRechner.Visible = False

        AddField("Betrag (€)", numBetrag, 24)
        numBetrag.DecimalPlaces = 2
        numBetrag.Maximum = 100000000
        numBetrag.ThousandsSeparator = True
        AddField("Zinssatz (%)", numZinssatz, 52)
        numZinssatz.DecimalPlaces = 2
        numZinssatz.Maximum = 100
        chkUeberBasis.Text = "über Basiszins"
        chkUeberBasis.SetBounds(250, 52, 130, 22)
        AddField("vom", dtpVon, 80)
        AddField("bis", dtpBis, 108)
        dtpVon.Format = DateTimePickerFormat.Short
        dtpBis.Format = DateTimePickerFormat.Short
        lblErgebnis.SetBounds(12, 140, 400, 20)
        btnUebernehmen.Text = "&Übernehmen"
        btnUebernehmen.SetBounds(12, 166, 120, 26)
        grpRechner.Controls.AddRange(New Control() {chkUeberBasis, lblErgebnis, btnUebernehmen})

        Me.Controls.AddRange(New Control() {btnShow, grpRechner})
    End Sub

    Private Sub AddField(ByVal caption As String, ByVal ctl As Control, ByVal y As Integer)
        grpRechner.Controls.Add(New Label With {.Text = caption, .AutoSize = True, .Location = New Point(12, y + 3)})
        ctl.SetBounds(110, y, 130, 22)
        grpRechner.Controls.Add(ctl)
    End Sub

    ''' <summary>
    ''' Keeps statement and posting; with loadValues the calculator is filled with the claim (or the
    ''' fixed costs, for interest on costs), its rate, and the period from its date to the posting
    ''' date.
    ''' </summary>
    Friend Sub Initialize(ByVal document As Document, ByVal posting As JournalPosting, ByVal loadValues As Boolean)
        _Document = document
        _Posting = posting
        If Not loadValues OrElse document Is Nothing Then Exit Sub

        Dim basis As JournalPosting = document.Head.Hauptforderung
        If posting IsNot Nothing AndAlso posting.PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell Then
            basis = document.Head.festgesetzteKosten
        End If
        If basis IsNot Nothing Then
            numBetrag.Value = Math.Min(numBetrag.Maximum, Math.Max(0D, basis.Amount))
            numZinssatz.Value = Math.Min(numZinssatz.Maximum, Math.Max(0D, basis.InterestRateValue))
            chkUeberBasis.Checked = (basis.InterestType = InterestValue.InterestModeEnum.EZB)
            If basis.Date > CDate("01.01.1980") Then dtpVon.Value = basis.Date
        End If
        If posting IsNot Nothing AndAlso posting.Date > CDate("01.01.1980") Then
            dtpBis.Value = posting.Date
        Else
            dtpBis.Value = Today
        End If
        Berechnen()
    End Sub

    ''' <summary>
    ''' True opens the calculator (and reports it with PanelShown), False shows only its button.
    ''' </summary>
    Friend Sub setDefaultVisible(ByVal visible As Boolean)
        grpRechner.Visible = visible
        btnShow.Visible = Not visible
        If visible Then RaiseEvent PanelShown(Me, EventArgs.Empty)
    End Sub

    Private Sub btnShow_Click(sender As Object, e As EventArgs) Handles btnShow.Click
        setDefaultVisible(True)
    End Sub

    Private Sub Eingabe_Changed(sender As Object, e As EventArgs) Handles numBetrag.ValueChanged, numZinssatz.ValueChanged, chkUeberBasis.CheckedChanged, dtpVon.ValueChanged, dtpBis.ValueChanged
        Berechnen()
    End Sub

    ''' <summary>
    ''' Interest = amount x rate / 100 x days / days of the year. Over the base rate, the period is
    ''' split at each base-rate change and each part uses the base rate in force at its start.
    ''' </summary>
    Private Sub Berechnen()
        Dim von As Date = dtpVon.Value.Date
        Dim bis As Date = dtpBis.Value.Date
        _Zinsen = 0
        If bis <= von Then
            lblErgebnis.Text = "Der Zeitraum ist leer."
            Exit Sub
        End If

        Dim tageImJahr As Decimal = 365
        Dim tage As Kopfdaten.InterestDays = AddressOf Calculation.days365
        If _Document IsNot Nothing Then
            tage = _Document.Head.InterestDaysFunction()
            Select Case _Document.Head.Zinstage
                Case Kopfdaten.Zinsmethode.kfm_30_360, Kopfdaten.Zinsmethode.act_360
                    tageImJahr = 360
            End Select
        End If

        ' A base-rate change takes effect on the day the statement's Verzinsungstag gives (one day
        ' earlier with TagDerZahlung), as in the journal.
        Dim grenzen As New List(Of Date)
        grenzen.Add(von)
        If chkUeberBasis.Checked AndAlso _Document IsNot Nothing Then
            For Each br As BaseRateDefinition.BaseRate In InterestManager.GetBaseRates(von, bis, _Document).Values
                Dim ab As Date = br.GueltigAbBereinigt(_Document.Head.Verzinsungstag)
                If ab > von AndAlso ab < bis Then grenzen.Add(ab)
            Next
        End If
        grenzen.Add(bis)

        Dim summe As Decimal = 0
        For i As Integer = 0 To grenzen.Count - 2
            Dim satz As Decimal = numZinssatz.Value
            If chkUeberBasis.Checked AndAlso _Document IsNot Nothing Then
                satz += InterestManager.GetBaseRateAt(grenzen(i), _Document)
            End If
            ' Each part is rounded to cents, as the journal rounds per interest period.
            summe += Math.Round(numBetrag.Value * satz / 100D * tage(grenzen(i), grenzen(i + 1)) / tageImJahr, 2)
        Next
        _Zinsen = summe
        lblErgebnis.Text = "Zinsen: " & Format(_Zinsen, "#,##0.00") & " € für " & tage(von, bis).ToString & " Tage"
    End Sub

    Private Sub btnUebernehmen_Click(sender As Object, e As EventArgs) Handles btnUebernehmen.Click
        Berechnen()
        Dim satz As String = Format(numZinssatz.Value, "0.00") & " %" & If(chkUeberBasis.Checked, " über Basiszins", "")
        Dim text As String = "Zinsen " & satz & " aus " & Format(numBetrag.Value, "#,##0.00") & " € vom " &
            Format(dtpVon.Value, "dd.MM.yyyy") & " bis " & Format(dtpBis.Value, "dd.MM.yyyy")
        RaiseEvent InsertValue(Me, New ZinsrechnerEventArgs(Format(_Zinsen, "0.00"), text))
    End Sub

End Class
