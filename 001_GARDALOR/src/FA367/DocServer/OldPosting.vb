' Holds one row of a posting table given as strings (date, text, interest rate, claim/payment and
' costs) and derives a JournalPosting from it. CreatePosting runs in the constructor and again in
' every setter, replacing the held posting each time. The posting type comes from the text prefix
' through PostingBaseAndType, falling back on the sign of the claim/payment column. The type then
' decides which column becomes the amount and which interest rate applies: the ZPO rate, a fixed
' rate or none.
Namespace FA367.DocServer
Public Class OldPosting
    Private _date As Date
    Private _text As String
    Private _interestRate As Decimal
    Private _debitPayment As Decimal
    Private _costs As Decimal
    Private _Posting As JournalPosting
    ''' <summary>
    ''' The rate for fixed and interest-bearing costs. It is held in its own InterestValue, filled
    ''' from the global rate through LoadValue.
    ''' </summary>
    Private _zpoInterest As InterestValue
    Private _doc367 As Document

    ''' <summary>
    ''' All values arrive as strings and are converted with CDate and CDec, which follow the current
    ''' culture and throw InvalidCastException on text they cannot parse. CreatePosting runs last
    ''' because it reads every field.
    ''' </summary>
    Public Sub New(datum As String, Bezeichnung As String, HFZinsen As String, ForderungZahlung As String, Kosten As String, GlobalZpoInterestRate As InterestValue, Doc367 As Document)
        MyBase.New
        _doc367 = Doc367
        _text = Bezeichnung
        _date = CDate(datum)
        _interestRate = CDec(HFZinsen)
        _debitPayment = CDec(ForderungZahlung)
        _costs = CDec(Kosten)
        _zpoInterest = New InterestValue
        _zpoInterest.LoadValue(GlobalZpoInterestRate)
        CreatePosting()
    End Sub

    Public Property [Date] As Date
        Get
            Return _date
        End Get
        Set(value As Date)
            ' Each setter rebuilds the posting, so Posting returns a new JournalPosting after any
            ' change. References taken earlier keep the old values.
            _date = value
            CreatePosting()
        End Set
    End Property

    Public Property Text As String
        Get
            Return _text
        End Get
        Set(value As String)
            _text = value
            CreatePosting()
        End Set
    End Property

    Public Property InterestRate As Decimal
        Get
            Return _interestRate
        End Get
        Set(value As Decimal)
            _interestRate = value
            CreatePosting()
        End Set
    End Property

    Public Property DebitPayment As Decimal
        Get
            Return _debitPayment
        End Get
        Set(value As Decimal)
            _debitPayment = value
            CreatePosting()
        End Set
    End Property

    Public Property Costs As Decimal
        Get
            Return _costs
        End Get
        Set(value As Decimal)
            _costs = value
            CreatePosting()
        End Set
    End Property

    Public ReadOnly Property Posting As JournalPosting
        Get
            Return _Posting
        End Get
    End Property

    Private Sub CreatePosting()
        Dim newpos As JournalPosting = PostingFactory.CreateEmptyJournalPosting(_doc367, False)
        With newpos
            .Date = Me.Date
            .Text = Me.Text
            ._InterestRateOffset = Me._interestRate
            ._InterestMode = InterestValue.InterestModeEnum.Fixed
            ' The type comes from the text, the amount from the column that matches the type, and
            ' the interest from the type.
            Dim x = PostingBaseAndType(Me.Text)
            .PostingType = x.PostingType
            ' Reads the new posting's PostingBaseType as it stands after PostingType was assigned.
            ' For debits, the cost types take Costs, while claim changes and interest titling take
            ' the negated claim/payment column, so -500 becomes an amount of 500. Payments take
            ' the column unchanged; all other postings get 0.
            Select Case .PostingBaseType
                Case PostingEnums.PostingBaseTypeEnum.Debit
                    Select Case .PostingType
                        Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                                PostingEnums.PostingTypeEnum.verzinsteKosten,
                                PostingEnums.PostingTypeEnum.unverzinslicheKosten
                            .Amount = Me.Costs
                        Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                             PostingEnums.PostingTypeEnum.Zinstitulierung
                            .Amount = -Me.DebitPayment
                        Case Else
                            .Amount = 0D
                    End Select
                Case PostingEnums.PostingBaseTypeEnum.Payment
                    .Amount = Me._debitPayment
                Case Else
                    .Amount = 0D
            End Select
            ' festgesetzte and verzinste Kosten use the ZPO rate. Claim changes, interest changes
            ' and interest titling get a fixed rate equal to HFZinsen. Every other type gets no
            ' interest.
            Select Case .PostingType
                Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                    PostingEnums.PostingTypeEnum.verzinsteKosten
                    .LoadValue(Me._zpoInterest)
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.Zinsänderung,
                    PostingEnums.PostingTypeEnum.Zinstitulierung
                    .SetFixedInterestRate(Me._interestRate)
                Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    .SetNoInterestRate()
                Case Else
                    .SetNoInterestRate()
            End Select
        End With
        _Posting = newpos
    End Sub

    Private Structure PosTypeAndBase
        Public PostingBaseType As PostingEnums.PostingBaseTypeEnum
        Public PostingType As PostingEnums.PostingTypeEnum
    End Structure

    ''' <summary>
    ''' Classifies by a case-insensitive text prefix, and the first match wins, so "zahlung auf h"
    ''' must be tested before the broader "zahlung". Left returns the whole string when it is
    ''' shorter than the prefix, so short texts simply fail the comparison.
    ''' </summary>
    Private Function PostingBaseAndType(oldText As String) As PosTypeAndBase
        Dim result As PosTypeAndBase = Nothing
        Dim txt As String = LCase(oldText)
        If Left(txt, 4) = "ford" Then
            'ForderungsAenderung
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
            result.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
        ElseIf Left(txt, 5) = "festg" Then
            'FesgesetzteKosten
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
            result.PostingType = PostingEnums.PostingTypeEnum.festgesetzteKosten
        ElseIf Left(txt, 9) = "verzinste" Then
            'verzinsteKosten
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
            result.PostingType = PostingEnums.PostingTypeEnum.verzinsteKosten
        ElseIf Left(txt, 5) = "zinsä" Then
            'Zinsänderungen
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange
            result.PostingType = PostingEnums.PostingTypeEnum.Zinsänderung
        ElseIf Left(txt, 13) = "zahlung auf h" Then
            'Zahlung auf Hauptforderung
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment
            result.PostingType = PostingEnums.PostingTypeEnum.ZahlungAufHF
        ElseIf Left(txt, 7) = "zahlung" Then
            'Zahlung
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment
            result.PostingType = PostingEnums.PostingTypeEnum.Zahlung
        ElseIf Left(txt, 10) = "zinsen bis" Then
            'Zinsen für Posten bis
            result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange
            result.PostingType = PostingEnums.PostingTypeEnum.ZinsenBisHeute
        Else
            ' Unrecognised text falls back on the claim/payment column: positive means a payment,
            ' negative a claim change and zero a non-interest cost. Example: 200 yields Zahlung,
            ' and -500 yields Forderungsänderung.
            If Me._debitPayment <> 0D Then
                If Me._debitPayment > 0D Then
                    result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Payment
                    result.PostingType = PostingEnums.PostingTypeEnum.Zahlung
                Else
                    result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
                    result.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
                End If
            Else
                result.PostingBaseType = PostingEnums.PostingBaseTypeEnum.Debit
                result.PostingType = PostingEnums.PostingTypeEnum.unverzinslicheKosten
            End If
        End If
        Return result
    End Function

End Class
End Namespace
