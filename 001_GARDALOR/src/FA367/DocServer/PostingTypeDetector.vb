' Classifies bookkeeping postings into a PostingTypeEnum and a PostingBaseTypeEnum, working from
' text prefixes, configurable keyword lists, or the posting's amount and interest fields. It also
' maps a posting type back to a German display name. The keyword lists live in one shared
' dictionary that is loaded lazily from AutoTexts.getAllAutoTexts on first use by AddAutoTexts or
' PostingTypeByAutoTexts. Texts added through AddAutoTexts therefore affect every later keyword
' lookup in the process. The two PostingBaseAndType overloads apply the same ordered prefix rules
' and differ only in lowercasing and in their fallback.
Namespace FA367.DocServer
Public Class PostingTypeDetector

    ''' <summary>
    ''' Members carry explicit numeric values, so reordering them does not change the values that
    ''' are stored or compared.
    ''' </summary>
    Public Enum SignAttributionEnum
        Undefined = 0
        ZahlungNegativForderungPositiv = 5
        ZahlungPositivForderungNegativ = 3
        ZahlungNegativForderungNegativ = 7
        ZahlungPositivForderungPositiv = 1
    End Enum
    ''' <summary>
    ''' Stays Nothing until the first AddAutoTexts or PostingTypeByAutoTexts call fills it; it is
    ''' shared by all callers and holds one keyword list per posting type.
    ''' </summary>
    Private Shared _AutoTexte As Dictionary(Of PostingTypeEnum, List(Of String))
    ''' <summary>
    ''' retV is declared without assignment, so the enum's zero value is returned for any input, and
    ''' the ByRef Amount is left unchanged.
    ''' </summary>
    Public Shared Function detect(ByRef Amount As Double, ByVal Interest As String, ByVal Description As String, SignAttribution As SignAttributionEnum) As PostingTypeEnum
        Dim retV As PostingTypeEnum
        Return retV
    End Function

    Public Shared Sub AddAutoTexts(Postingtype As PostingTypeEnum, commaSeparatedTexts As String, Optional replaceDefault As Boolean = False)
        ' The text is split on commas without trimming, so "Zinsen, Kosten" yields "Zinsen" and "
        ' Kosten" with a leading space, and the second entry then only matches texts that contain
        ' that space.
        Dim addtexts() As String = commaSeparatedTexts.Split(","c)
        ' Loading the defaults first makes added texts extend them rather than starting from an
        ' empty dictionary.
        If _AutoTexte Is Nothing Then _AutoTexte = AutoTexts.getAllAutoTexts()
        If replaceDefault Then
            ' Assigning through the indexer adds the key if it is absent, so replaceDefault also
            ' works for a type that has no default texts.
            _AutoTexte(Postingtype) = addtexts.ToList
        Else
            ' Appends only texts not already present, comparing exactly and case-sensitively. If
            ' the type has no entry, reading the indexer throws KeyNotFoundException.
            For Each addTxt In addtexts
                If Not _AutoTexte(Postingtype).Contains(addTxt) Then _AutoTexte(Postingtype).Add(addTxt)
            Next
        End If

    End Sub

    ''' <summary>
    ''' Checks the five keyword lists in a fixed order and returns the first type whose keyword
    ''' occurs anywhere in the text, with both sides lowercased. Example: with "kostenzinsen" listed
    ''' for ZinsenKostenManuell and "kosten" for unverzinslicheKosten, the text "Kostenzinsen 2 %"
    ''' yields ZinsenKostenManuell because that list is checked first. Each of the five types must
    ''' exist as a key, or the lookup throws.
    ''' </summary>
    Private Shared Function PostingTypeByAutoTexts(posting As Posting) As PostingTypeEnum
        If _AutoTexte Is Nothing Then
            _AutoTexte = AutoTexts.getAllAutoTexts()
        End If
        Dim postingTextLcase = posting.Text
        For Each txtKZ In _AutoTexte(PostingTypeEnum.ZinsenKostenManuell)
            If postingTextLcase.ToLower.Contains(txtKZ.ToLower) Then Return PostingTypeEnum.ZinsenKostenManuell
        Next
        For Each txtHF In _AutoTexte(PostingTypeEnum.ZinsenHFManuell)
            If postingTextLcase.ToLower.Contains(txtHF.ToLower) Then Return PostingTypeEnum.ZinsenHFManuell
        Next
        For Each txtHF In _AutoTexte(PostingTypeEnum.Forderungsänderung)
            If postingTextLcase.ToLower.Contains(txtHF.ToLower) Then Return PostingTypeEnum.Forderungsänderung
        Next
        For Each txtHF In _AutoTexte(PostingTypeEnum.festgesetzteKosten)
            If postingTextLcase.ToLower.Contains(txtHF.ToLower) Then Return PostingTypeEnum.festgesetzteKosten
        Next
        For Each txtKZ In _AutoTexte(PostingTypeEnum.unverzinslicheKosten)
            If postingTextLcase.ToLower.Contains(txtKZ.ToLower) Then Return PostingTypeEnum.unverzinslicheKosten
        Next
        ' No keyword from any of the five lists occurs in the text.
        Return PostingTypeEnum.None
    End Function

    ''' <summary>
    ''' Pairs the coarse booking category with the detailed posting type returned by the
    ''' classification methods.
    ''' </summary>
    Public Structure PosTypeAndBase
        Public PostingBaseType As PostingBaseTypeEnum
        Public PostingType As PostingTypeEnum
    End Structure

    ''' <summary>
    ''' Compares prefixes against the text exactly as passed, so the caller must supply lowercase
    ''' text; "Zahlung" does not match "zahlung" and falls through to the last branch. Left returns
    ''' the whole string when it is shorter than the count, so short texts simply fail the longer
    ''' prefixes.
    ''' </summary>
    Public Shared Function PostingBaseAndType(textPostingType As String) As PosTypeAndBase
        Dim posb As New PosTypeAndBase
        Dim lCaseTxt = textPostingType
        If Left(lCaseTxt, 4) = "ford" OrElse Left(lCaseTxt, 9) = "hauptford" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.Forderungsänderung
        ElseIf Left(lCaseTxt, 5) = "festg" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.festgesetzteKosten
        ElseIf Left(lCaseTxt, 9) = "verzinste" Or lCaseTxt.Contains("verzins") And lCaseTxt.Contains("kosten") Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.verzinsteKosten
        ElseIf Left(lCaseTxt, 6) = "kosten" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.unverzinslicheKosten
        ElseIf Left(lCaseTxt, 5) = "zinsä" Then
            posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
            posb.PostingType = PostingTypeEnum.Zinsänderung
        ElseIf Left(lCaseTxt, 13) = "zahlung auf h" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Payment
            posb.PostingType = PostingTypeEnum.ZahlungAufHF
        ElseIf Left(lCaseTxt, 7) = "zahlung" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Payment
            posb.PostingType = PostingTypeEnum.Zahlung
        ElseIf Left(lCaseTxt, 10) = "zinsen bis" Then
            posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
            posb.PostingType = PostingTypeEnum.ZinsenBisHeute
        Else
            ' Texts containing "%" or "üB" leave both fields at their zero enum values, while
            ' every other unmatched text gets None set explicitly.
            If lCaseTxt.Contains("%") Or lCaseTxt.Contains("üB") Then
            Else
                posb.PostingBaseType = PostingBaseTypeEnum.None
                posb.PostingType = PostingTypeEnum.None
            End If
        End If
        Return posb
    End Function

    ''' <summary>
    ''' Maps each type to its German display label; Forderungsänderung is shown as "Forderung", and
    ''' any value not listed gets "??? unbekannt ???".
    ''' </summary>
    Public Shared Function PostingTypeName(postingType As PostingEnums.PostingTypeEnum) As String
        Dim retV As String
        Select Case postingType
            Case PostingEnums.PostingTypeEnum.festgesetzteKosten
                retV = "festgesetzte Kosten"
            Case PostingEnums.PostingTypeEnum.unverzinslicheKosten
                retV = "Kosten"
            Case PostingEnums.PostingTypeEnum.None
                retV = "<Nicht ermittelbar>"
            Case PostingEnums.PostingTypeEnum.Regular
                retV = "Standard"
            Case PostingEnums.PostingTypeEnum.verzinsteKosten
                retV = "verzinste Kosten"
            Case PostingEnums.PostingTypeEnum.Zahlung
                retV = "Zahlung"
            Case PostingEnums.PostingTypeEnum.ZahlungAufHF
                retV = "Zahlung auf Hauptforderung"
            Case PostingEnums.PostingTypeEnum.ZinsenBisHeute
                retV = "Zinsen bis Heute"
            Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                retV = "Hauptforderungszinsen"
            Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                retV = "Kostenzinsen"
            Case PostingEnums.PostingTypeEnum.Zinstitulierung
                retV = "Zinstitulierung"
            Case PostingEnums.PostingTypeEnum.Zinsverjährung
                retV = "Zinsverjährung"
            Case PostingEnums.PostingTypeEnum.Zinsänderung
                retV = "Zinsänderung"
            Case PostingEnums.PostingTypeEnum.Forderungsänderung
                retV = "Forderung"
            Case Else
                retV = "??? unbekannt ???"
        End Select
        Return retV
    End Function


    ''' <summary>
    ''' Uses the same prefix rules as the string overload but lowercases posting.Text itself. When
    ''' no prefix matches, it decides from the numbers instead of returning None, so every branch
    ''' yields a concrete type.
    ''' </summary>
    Private Shared Function PostingBaseAndType(posting As Posting) As PosTypeAndBase
        Dim posb As New PosTypeAndBase
        Dim lCaseTxt = LCase(posting.Text)
        If Left(lCaseTxt, 4) = "ford" OrElse Left(lCaseTxt, 9) = "hauptford" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.Forderungsänderung
        ElseIf Left(lCaseTxt, 5) = "festg" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.festgesetzteKosten
        ElseIf Left(lCaseTxt, 9) = "verzinste" Or lCaseTxt.Contains("verzins") And lCaseTxt.Contains("kosten") Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.verzinsteKosten
        ElseIf Left(lCaseTxt, 6) = "kosten" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Debit
            posb.PostingType = PostingTypeEnum.unverzinslicheKosten
        ElseIf Left(lCaseTxt, 5) = "zinsä" Then
            posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
            posb.PostingType = PostingTypeEnum.Zinsänderung
        ElseIf Left(lCaseTxt, 13) = "zahlung auf h" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Payment
            posb.PostingType = PostingTypeEnum.ZahlungAufHF
        ElseIf Left(lCaseTxt, 7) = "zahlung" Then
            posb.PostingBaseType = PostingBaseTypeEnum.Payment
            posb.PostingType = PostingTypeEnum.Zahlung
        ElseIf Left(lCaseTxt, 10) = "zinsen bis" Then
            posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
            posb.PostingType = PostingTypeEnum.ZinsenBisHeute
        Else
            ' Falls back on the sign of the amount: text "Überweisung" with Amount -250 gives
            ' Payment/Zahlung, and with Amount 250 gives Debit/Forderungsänderung.
            If posting.Amount <> 0 Then
                If posting.Amount < 0 Then
                    posb.PostingBaseType = PostingBaseTypeEnum.Payment
                    posb.PostingType = PostingTypeEnum.Zahlung
                Else
                    posb.PostingBaseType = PostingBaseTypeEnum.Debit
                    posb.PostingType = PostingTypeEnum.Forderungsänderung
                End If
            Else
                ' A zero-amount posting counts as an interest change only when both interest type
                ' and rate are non-zero; otherwise it is treated as an interest-up-to-today entry.
                If posting.InterestType <> 0 AndAlso posting.InterestRateValue <> 0 Then
                    posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
                    posb.PostingType = PostingTypeEnum.Zinsänderung
                Else
                    posb.PostingBaseType = PostingBaseTypeEnum.InterestChange
                    posb.PostingType = PostingTypeEnum.ZinsenBisHeute
                End If
            End If
        End If
        Return posb
    End Function


End Class
End Namespace
