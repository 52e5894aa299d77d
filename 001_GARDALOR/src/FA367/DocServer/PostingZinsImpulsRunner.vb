' Computes the interest effects of one journal posting over the span since the previous posting
' date. The constructor writes interest days onto the posting, resets its rests and new-interest
' values, and loads the base-rate changes for that span. Callers then collect principal per
' interest group with AddNewInterestPeriod, and ParseII turns each collected group into dated
' interest postings through GetNewInterestPeriod, which also sums each group's gross interest into
' _NewInterests. PushNewInterestsToPosting copies those sums onto a posting, while
' GetNewInterestChanges builds zero-amount rate-change lines from the loaded base-rate changes.
Namespace FA367.DocServer

  Public Class PostingZinsImpulsRunner

    ''' <summary>
    ''' Amounts of the posting itself: debit is the posting amount, credit is zero.
    ''' </summary>
    Private _Amounts As AccountPostingAmounts
    Private _Zinstage As Kopfdaten.Zinsmethode
    ''' <summary>
    ''' Principal summed per group, interest value and period. AddNewInterestPeriod fills it and
    ''' ParseII consumes it.
    ''' </summary>
    Private _InterestGroupSums As Dictionary(Of InterestGroupAccountIdentifier, AccountPostingAmounts)
    ''' <summary>
    ''' Gross interest per account group. GetNewInterestPeriod adds to it, and
    ''' PushNewInterestsToPosting transfers its cost and main-debit sums.
    ''' </summary>
    Private _NewInterests As AccountGroupValueList

    Private _doc367 As Document
    Private _Posting As JournalPosting
    ''' <summary>
    ''' Base-rate changes between the last date and the posting date; this stays Nothing when no
    ''' last date is given.
    ''' </summary>
    Private _BaseRateChanges As SortedList(Of Date, BaseRateDefinition.BaseRate)
    Private _LastDate As Date?

    Public Sub New(ByVal doc367 As Document, ByVal NewPosting As JournalPosting, ByVal LastDate As Date?)
      Me._doc367 = doc367
      Me._Posting = NewPosting
      Me._Zinstage = doc367.Head.Zinstage
      Me._NewInterests = New AccountGroupValueList
      Me._Amounts = New AccountPostingAmounts(NewPosting.Amount, 0.0@)
      Me._InterestGroupSums = New Dictionary(Of InterestGroupAccountIdentifier, AccountPostingAmounts)
      Me._LastDate = LastDate
      ' Without a last date there is no interest span: no base rates are loaded and the interest
      ' days are zero.
      If LastDate.HasValue Then
        Me._BaseRateChanges = InterestManager.GetBaseRates(LastDate.Value, NewPosting.Date, doc367)
      End If

      ' Interest days, rests and new-interest values are written onto the posting during
      ' construction, so creating a runner already changes the posting.
      If LastDate.HasValue Then
        _Posting.InterestDays = Me.InterestDays(LastDate.Value)
      Else
        _Posting.InterestDays = 0
      End If
      _Posting.ResetRestsAndConsumption()

      _Posting.NewInterests.ClearValues()
    End Sub

    ''' <summary>
    ''' Counts days from PreviousDate to the posting date, using the day-count function chosen by
    ''' the document head.
    ''' </summary>
    Public Function InterestDays(ByVal PreviousDate As Date) As Long
      Return _doc367.Head.InterestDaysFunction().Invoke(PreviousDate, _Posting.Date)
    End Function

    ''' <summary>
    ''' Interest days divided by a basis: 360 by default, 365 for act_365, and 365 or 366 for
    ''' act_act depending on the year of the period's last day (EndDate itself is not counted, so a
    ''' year's period ending on 1 January takes the basis of that year). Example: 90 days at act_365
    ''' gives 90/365 ≈ 0.2466.
    ''' </summary>
    Public Function InterestFactor(ByVal PreviousDate As Date, ByVal EndDate As Date) As Double
      Dim Tage As Long
      Dim Basis As Integer = 360
      Tage = _doc367.Head.InterestDaysFunction().Invoke(PreviousDate, EndDate)
      If Me._Zinstage = Kopfdaten.Zinsmethode.act_act Then
        Basis = 365
        If Schaltjahr(EndDate.AddDays(-1)) Then Basis = 366
      ElseIf Me._Zinstage = Kopfdaten.Zinsmethode.act_365 Then
        Basis = 365
      End If
      Return CDbl(Tage) / Basis
    End Function

    ''' <summary>
    ''' Gregorian leap-year rule: a year divisible by 4 is a leap year, except a year divisible by
    ''' 100 but not by 400.
    ''' </summary>
    Private Function Schaltjahr(ByVal dtJahr As Date) As Boolean
      Dim bolJahr As Boolean
      Dim bolJahr1 As Boolean
      Dim bolJahr2 As Boolean

      bolJahr = dtJahr.Year Mod 4 = 0
      bolJahr1 = dtJahr.Year Mod 100 = 0
      bolJahr2 = dtJahr.Year Mod 400 = 0
      If bolJahr Then
        If bolJahr1 Then
          Return bolJahr2
        Else
          Return True
        End If
      End If
      Return False
    End Function

    Public ReadOnly Property Amounts As AccountPostingAmounts
      Get
        Return _Amounts
      End Get
    End Property

    Public ReadOnly Property [Date] As Date
      Get
        Return Me._Posting.Date
      End Get
    End Property

    Public Property LastDate As Date?
      Get
        Return Me._LastDate
      End Get
      Set(value As Date?)
        Me._LastDate = value
      End Set
    End Property

    Public ReadOnly Property Posting As JournalPosting
      Get
        Return Me._Posting
      End Get
    End Property

    ''' <summary>
    '''   Berechnung der Zinsänderungs-Buchungen zu einer Buchung: für jede Basiszinsänderung seit dem
    '''   letzten Buchungsdatum wird eine Buchung ohne Betrag mit dem neuen Zinssatz erzeugt.
    ''' </summary>
    Public Function GetNewInterestChanges(ByVal BalanceAmount As AccountPostingAmounts, ByVal AccGroup As AccountGroup, AccInterestValue As AccountInterestedAmount) As SortedList(Of Date, AccountPosting)
      Dim Result As New SortedList(Of Date, AccountPosting)

      ' Rate-change lines are produced only for interest-bearing groups with EZB-linked interest
      ' and a known last date. Each line carries a clone of the account's interest set to the new
      ' base rate, so the caller's value is left unchanged.
      If AccGroup.IsInterested AndAlso _LastDate.HasValue AndAlso AccInterestValue.InterestType = InterestValue.InterestModeEnum.EZB Then

        For Each Rate As BaseRateDefinition.BaseRate In Me._BaseRateChanges.Values

          'Format des gespeicherten Zinssatzes
          Dim TextZinsImpuls As String = Me.GetZinsänderungsText(InterestValue.GetRateDisplay(Rate.Zinssatz, True), AccInterestValue.GetAbsoluteRateDisplay(Rate.Zinssatz))

          Dim ZielAccountInterest2 As AccountInterestedAmount = AccInterestValue.clone
          ZielAccountInterest2.EzbValue = Rate.Zinssatz
          ' The line is dated at the rate's valid-from date, adjusted for the head's
          ' Verzinsungstag. Two changes on the same adjusted date would collide, because
          ' SortedList.Add throws on a duplicate key.
          Dim NewZeile As AccountPosting = _
              New AccountPosting(Me.Posting, Decimal.Zero, Decimal.Zero, Rate.GueltigAbBereinigt(_doc367.Head.Verzinsungstag), _
                                 TextZinsImpuls, ZielAccountInterest2)
          Result.Add(NewZeile.Date, NewZeile)
        Next
      End If
      Return Result
    End Function

    ''' <summary>
    ''' Rounds Betrag × Faktor × Zinssatz half up to cents by adding 0.005 and truncating the
    ''' hundredths; Zinssatz is a fraction, not a percent. Example: 1000 × 0.24692 × 0.05 = 12.346,
    ''' plus 0.005 gives 12.351, times 100 gives 1235.1, truncated to 1235, which is 12.35.
    ''' </summary>
    Private Function ZinsRunden(ByVal Betrag As Decimal, ByVal Faktor As Double, ByVal Zinssatz As Decimal) As Decimal
      Dim tmpZinsen As Double
      Dim tmpZinsenl As Long
      tmpZinsen = Convert.ToDouble(Betrag) * Faktor * Convert.ToDouble(Zinssatz)
      tmpZinsen = tmpZinsen + 0.005
      tmpZinsen = tmpZinsen * 100
      tmpZinsenl = CLng(System.Math.Truncate(CDec(tmpZinsen)))
      ZinsRunden = tmpZinsenl / 100
    End Function

    ''' <summary>
    ''' Rounds to cents through CLng of the scaled Decimal, which rounds halves to even: a scaled
    ''' value of 1234.5 becomes 1234 and 1235.5 becomes 1236, unlike the half-up rule in ZinsRunden.
    ''' </summary>
    Private Function Runden(ByVal Betrag As Double) As Decimal
      Dim tmpZinsen As Double
      Dim tmpZinsenl As Long
      tmpZinsen = Betrag
      tmpZinsen = tmpZinsen * 100
      tmpZinsenl = CLng(CDec(tmpZinsen))
      Runden = tmpZinsenl / 100
    End Function

    ''' <summary>
    ''' Splits the interest on the given principal from FromDate to ToDate into one posting per
    ''' calendar-year segment, each dated at its segment end. The gross for the whole span is
    ''' computed once. Every segment except the last gets its own half-up share minus the carried
    ''' rounding rest, and the last segment takes whatever gross remains, so the segments add up to
    ''' the rounded gross. Example: gross 100.00 with a first share of 40.00 leaves 60.00 for the
    ''' final segment.
    ''' </summary>
    Public Function GetNewInterestPeriod(ByVal FromDate As Date, ByVal ToDate As Date, ByVal InterestDebitAccountAmount As AccountInterestedAmount, ByVal IGAId As InterestGroupAccountIdentifier, ByRef AccountManager As AccountManager) As SortedList(Of Date, AccountPosting)
      'Zuweisung der Rückgabetabelle
      Dim Result As New SortedList(Of Date, AccountPosting)

      Dim tmpZinsbetrag As Decimal
      Dim tmpWholeInterest As Decimal
      Dim ZielAccountInterest As AccountInterestedAmount = InterestDebitAccountAmount
      Dim BegDate As Date = FromDate
      Dim EndDate As Date = ToDate

      Dim abs As Decimal = ZielAccountInterest.GetAbsoluteRate
      Dim tmpZinsText As String = Me.GetZinsText(InterestDebitAccountAmount.Amount, ZielAccountInterest.GetAbsoluteRate, BegDate)
      Dim NewZeile As AccountPosting

      Dim WholeInterests As Decimal
      Dim RestZinsen As Double = 0.0
      Dim RestZinsenLast As Double = 0.0 'aufgelaufene Rundungsdifferenzen
      Dim nRuerehoehung As Boolean = False

      'lokale Variablen
      Dim tmpInterestAmount As Decimal = InterestDebitAccountAmount.Amount
      Dim tmpPeriodstr As String = Format(BegDate, "dd.MM.yyyy") & " - " & _
                  Format(EndDate, "dd.MM.yyyy")
      abs = ZielAccountInterest.GetAbsoluteRate
      Dim Faktor = Me.InterestFactor(BegDate, EndDate)

      'hier wird zunächst der Bruttozins ermittelt
      Dim tmpWholeInterestDbl = Me.InterestFactor(BegDate, EndDate) * Convert.ToDouble(ZielAccountInterest.GetAbsoluteRate) / 100 * Convert.ToDouble(InterestDebitAccountAmount.Amount)
      WholeInterests = Runden(tmpWholeInterestDbl)
      'hier wird kein separates Konto für die neuen Zinsen angelegt,
      'sondern es wird lediglich für diese Kontengruppe der Zinsbetrag in der Summe gespeichert
      _NewInterests.AddValue(IGAId.Group, New AccountPostingAmounts(WholeInterests, Decimal.Zero))

      Do While Year(BegDate) < Year(ToDate)
        'Ermittlung der Zinsen für einen Zeitraum bis zum nächsten 1.Januar
        EndDate = DateSerial(Year(BegDate) + 1, 1, 1)
        If EndDate = BegDate Then
          EndDate = DateAdd(DateInterval.Year, 1, EndDate)
        End If
        'nicht über das Ende des Gesamtzeitraums hinaus
        If EndDate > ToDate Then
          EndDate = ToDate
        End If
        tmpZinsText = Me.GetZinsText(InterestDebitAccountAmount.Amount, ZielAccountInterest.GetAbsoluteRate, BegDate)

        ' A segment that reaches ToDate takes all of the remaining gross, and the loop then stops
        ' because BegDate becomes ToDate.
        If ToDate = EndDate Then
          'letzter Zeitraum: der verbleibende Zinsbetrag
          tmpZinsbetrag = WholeInterests
        Else
          tmpWholeInterestDbl = Me.InterestFactor(BegDate, EndDate) * Convert.ToDouble(ZielAccountInterest.GetAbsoluteRate) / 100 * Convert.ToDouble(InterestDebitAccountAmount.Amount)
          Faktor = Me.InterestFactor(BegDate, EndDate)
          tmpPeriodstr = Format(BegDate, "dd.MM.yyyy") & " - " & Format(EndDate, "dd.MM.yyyy")
          tmpWholeInterest = ZinsRunden(InterestDebitAccountAmount.Amount, Me.InterestFactor(BegDate, EndDate), ZielAccountInterest.GetAbsoluteRate / 100)

          ' The previous segment's rounding rest is subtracted, so over- or under-rounding in one
          ' year is offset in the next.
          tmpZinsbetrag = tmpWholeInterest - CDec(RestZinsen)

          'Hier muss während der Schleife der Rundungsrest aufgefangen werden
          If Not nRuerehoehung Then
            ' The rest is this segment's amount minus its unrounded share. Right after a
            ' cumulative correction has been applied, the rest is cleared for one segment.
            RestZinsen = CDbl(tmpZinsbetrag) - tmpWholeInterestDbl
          Else
            RestZinsen = 0.0
            nRuerehoehung = False
          End If

          ' With cumulative rounding on, rests are collected only while subtracting the previous
          ' rest left the share unchanged at cent precision. Once the collected sum reaches a
          ' cent, it is subtracted from the next segment.
          If My.Settings.RoundingCummulative Then
            If Decimal.Compare(Math.Round(tmpZinsbetrag, 2), Math.Round(tmpWholeInterest, 2)) = 0 Then
              RestZinsenLast = RestZinsenLast + RestZinsen
              If Math.Abs(Math.Round(RestZinsenLast, 2)) >= 0.01 Then
                RestZinsen = RestZinsenLast
                RestZinsenLast = 0.0
                nRuerehoehung = True
              End If
            End If
          End If

          ' WholeInterests now holds what is left for later segments; it can turn negative when
          ' the shares exceed the gross.
          WholeInterests = WholeInterests - tmpZinsbetrag

          'Check if WholeInterest is remaining too low
          If CDbl(Math.Round(WholeInterests, 2)) < -Math.Max(CDbl(My.Settings.RoundingTolerance), 0.01) Then
            Try
              My.Application.Log.WriteEntry("PostingZinsImpulsRunner.GetNewInterestPeriod: in " & AccountManager.Document.Filename & ControlChars.NewLine & _
                        "Der Differenz-Zinsbetrag ist kleiner als -My.Settings.RoundingTolerance geworden." & ControlChars.NewLine & _
                        "Aktuelle Periode: " & tmpPeriodstr & " // RoundDifference: " & RestZinsen & "// ZinsenUngerundet=" & tmpWholeInterestDbl & " // Zinssatz.GetAbsoluteRate() = " & ZielAccountInterest.GetAbsoluteRate & " // WholeInterestAmount=" & WholeInterests, TraceEventType.Warning)
            Catch ex As Exception
            End Try
            reporting.Write("PostingZinsImpulsRunner.GetNewInterestPeriod: in " & AccountManager.Document.Filename & ControlChars.NewLine & _
                           "Der Differenz-Zinsbetrag ist kleiner als -My.Settings.RoundingTolerance geworden." & ControlChars.NewLine & _
                           "Aktuelle Periode: " & tmpPeriodstr & " // RoundDifference: " & RestZinsen & "// ZinsenUngerundet=" & tmpWholeInterestDbl & " // Zinssatz.GetAbsoluteRate() = " & ZielAccountInterest.GetAbsoluteRate & " // WholeInterestAmount=" & WholeInterests)
          ElseIf CDbl(Math.Round(WholeInterests, 2)) < -0.01 Then
            My.Application.Log.WriteEntry("PostingZinsImpulsRunner.GetNewInterestPeriod: in " & AccountManager.Document.Filename & ControlChars.NewLine & _
                      "Der Differenz-Zinsbetrag ist kleiner als -0,01 geworden." & ControlChars.NewLine & _
                      "Aktuelle Periode: " & tmpPeriodstr & " // RoundDifference: " & RestZinsen & "// ZinsenUngerundet=" & tmpWholeInterestDbl & " // Zinssatz.GetAbsoluteRate() = " & ZielAccountInterest.GetAbsoluteRate & " // WholeInterestAmount=" & WholeInterests, TraceEventType.Warning)
          End If
        End If

        NewZeile = New AccountPosting(Me.Posting, tmpZinsbetrag, Decimal.Zero, EndDate, tmpZinsText, ZielAccountInterest)
        ' If a date is already present, Add throws; the segment is then left out and the error is
        ' reported instead of propagated.
        Try
          Result.Add(NewZeile.Date, NewZeile)
        Catch ex As Exception
          Try
            My.Application.Log.WriteException(ex, TraceEventType.Error, "Posting.ZinsimpulsRunner.GetNewInterstPeriod (I): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:")
          Catch
          End Try
          reporting.Write("Posting.ZinsimpulsRunner.GetNewInterstPeriod (I): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:")
          reporting.ErrorMessage("Posting.ZinsimpulsRunner.GetNewInterstPeriod (I): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:", ex)
        End Try

        BegDate = EndDate
      Loop

      'Es folgt der Rest für den zeitlich letzten Zeitraum
      EndDate = ToDate
      ' This runs when the loop ended with BegDate in ToDate's year, or was skipped because both
      ' dates share a year; that single last posting takes all the remaining gross. When FromDate
      ' equals ToDate, no posting is made.
      If BegDate < ToDate Then
        tmpZinsText = Me.GetZinsText(InterestDebitAccountAmount.Amount, ZielAccountInterest.GetAbsoluteRate, BegDate)
        tmpZinsbetrag = WholeInterests

        NewZeile = New AccountPosting(Me.Posting, tmpZinsbetrag, Decimal.Zero, EndDate, tmpZinsText, ZielAccountInterest)

        Try
          Result.Add(NewZeile.Date, NewZeile)
        Catch ex As Exception
          Try
            My.Application.Log.WriteException(ex, TraceEventType.Error, "Posting.ZinsimpulsRunner.GetNewInterstPeriod (II): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:")
          Catch
          End Try
          reporting.Write("Posting.ZinsimpulsRunner.GetNewInterstPeriod (II): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:")
          reporting.ErrorMessage("Posting.ZinsimpulsRunner.GetNewInterstPeriod (II): Fehler beim Hinzufügen von Zinsänderungs-Buchungen:", ex)
        End Try
        BegDate = EndDate
      End If
      Return Result
    End Function

    ''' <summary>
    ''' Only the cost-interest and main-debit-interest sums are transferred onto the posting's
    ''' NewInterests.
    ''' </summary>
    Public Sub PushNewInterestsToPosting(ByRef pos As JournalPosting)
      pos.NewInterests.AddValue(AccountGroup.AccountGroupEnum.CostInterest, _NewInterests.SumCosts)
      'Hauptforderungs- und Lokalzinsen
      pos.NewInterests.AddValue(AccountGroup.AccountGroupEnum.MainDebitInterest, _NewInterests.SumMainDebit)
    End Sub

    Public Function GetZinsText(ByVal Amount As Decimal, ByVal AbsoluteRate As Decimal, ByVal BeginDate As Date) As String
      Return "Neue Zinsen auf " & Format(Amount, FormatBetrag) & Currency & _
             " über " & Format(AbsoluteRate, FormatBetrag) & "%" & _
             " seit dem " & Format(BeginDate, FormatDatum)
    End Function

    Public Function GetZinsänderungsText(ByVal BaseRateDisplay As String, ByVal AbsoluteRateDisplay As String) As String
      Return "Zinsänderung durch Basiszinsänderung (" & BaseRateDisplay & ") " & _
             "auf " & AbsoluteRateDisplay
    End Function

    ''' <summary>
    ''' Adds acc.Amount as debit to the sum for a matching group, interest value and period,
    ''' creating the entry on first use. Zero-length periods are skipped because they carry no
    ''' interest days.
    ''' </summary>
    Public Sub AddNewInterestPeriod(ByVal FromDate As Date, ByVal ToDate As Date, ByVal group As AccountGroup.AccountGroupEnum, ByVal acc As AccountInterestedAmount)
      If FromDate <> ToDate Then
        Dim emNeueKontoIdentifizierung = New InterestGroupAccountIdentifier(group, acc, FromDate, ToDate)
        Dim emAccount As AccountPostingAmounts = FindAccountByIntGroup(emNeueKontoIdentifizierung)
        If emAccount Is Nothing Then
          emAccount = New AccountPostingAmounts(0.0@, 0.0@)
          Me._InterestGroupSums.Add(emNeueKontoIdentifizierung, emAccount)
        End If
        emAccount.Add(New AccountPostingAmounts(acc.Amount, 0.0@))
      End If
    End Sub

    ''' <summary>
    ''' Searches linearly with CompareTo instead of a dictionary lookup, so keys that compare equal
    ''' share one sum even if the dictionary would treat them as distinct.
    ''' </summary>
    Private Function FindAccountByIntGroup(ByVal intGroupId As InterestGroupAccountIdentifier) As AccountPostingAmounts
      For Each iga As InterestGroupAccountIdentifier In Me._InterestGroupSums.Keys
        If iga.CompareTo(intGroupId) = 0 Then
          Return Me._InterestGroupSums(iga)
        End If
      Next
      Return Nothing
    End Function

    ''' <summary>
    ''' Erzeugt für jede gesammelte Zinsgruppe die Zinsbuchungen und fügt sie dem ersten Konto
    ''' der zugehörigen Zinskontengruppe hinzu.
    ''' </summary>
    Public Sub ParseII(ByVal AccountManager As AccountManager)
      ' Each group's summed debit becomes the principal, with the base rate taken at the period
      ' start.
      For Each iga As InterestGroupAccountIdentifier In Me._InterestGroupSums.Keys
        Dim accountAmounts As AccountPostingAmounts = Me._InterestGroupSums(iga)
        Dim accountAmount As New AccountInterestedAmount(iga.InterestValue, iga.FromDate, InterestManager.GetBaseRateAt(iga.FromDate, AccountManager.Document))
        accountAmount.Amount = Me._InterestGroupSums(iga).Debit

        Dim newdetailsL As SortedList(Of Date, AccountPosting) = Me.GetNewInterestPeriod(iga.FromDate, iga.ToDate, accountAmount, iga, AccountManager)
        Dim ag As AccountGroup
        ' InterestedCosts is posted to CostInterest and MainDebit to MainDebitInterest. Any other
        ' collected group throws, so only these two groups may be passed to AddNewInterestPeriod.
        If iga.Group = AccountGroup.AccountGroupEnum.InterestedCosts Then
          ag = AccountManager.GetAccountGroup(AccountGroup.AccountGroupEnum.CostInterest)
        ElseIf iga.Group = AccountGroup.AccountGroupEnum.MainDebit Then
          ag = AccountManager.GetAccountGroup(AccountGroup.AccountGroupEnum.MainDebitInterest)
        Else
          Throw New ApplicationException("Falsche AccountGroup in PostingZinsImpulsRunner.ParseII")
        End If
        ' Interest postings go to the group's first account; an account is created and added when
        ' the group has none.
        Dim Account As Account = ag.GetFirstAccount
        If Account Is Nothing Then
          Account = New Account(Nothing, ag)
          ag.AddAccount(Account)
        End If
        Account.AddAccountPostings(newdetailsL, False)
      Next
    End Sub

  End Class

End Namespace
