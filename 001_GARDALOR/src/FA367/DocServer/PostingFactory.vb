' Builds journal postings for a document: an empty one, one filled from given values and added to
' the journal, a proposed default one, and a regular one. CreateAndAddJournalPosting and
' CreateDefaultJournalPosting both start from CreateEmptyJournalPosting. Only
' CreateAndAddJournalPosting adds its posting to the journal; the default proposal only reads the
' journal and the head's main claim to choose type, interest and date.
Namespace FA367.DocServer

  Public Class PostingFactory

    Public Shared Function CreateEmptyJournalPosting(ByVal doc367 As Document, Optional ByVal Disconnected As Boolean = False) As JournalPosting
      Dim obj As JournalPosting
      obj = New JournalPosting(doc367, False)
      ' Disconnected is assigned after construction rather than passed to the constructor; it
      ' defaults to False.
      obj.Disconnected = Disconnected
      Return obj
    End Function

    Public Shared Function CreateAndAddJournalPosting(
                            ByVal document As Document,
                            ByVal Datum As Date,
                            ByVal BuchungsTyp As PostingEnums.PostingTypeEnum,
                            Optional ByVal Betrag As Decimal = 0D,
                            Optional ByVal Zinssatz As Decimal = 9D,
                            Optional ByVal Zinstyp As InterestValue.InterestModeEnum = InterestValue.InterestModeEnum.EZB,
                            Optional Text As String = "",
                            Optional Memo As String = "") As JournalPosting

      ' Defaults are amount zero, rate 9 and the EZB interest type. The posting is added with the
      ' NORMAL flag, so the caller receives an entry that is already in the journal.
      Dim Posting As JournalPosting = CreateEmptyJournalPosting(document)

      Posting.InterestRateValue = Zinssatz
      Posting.InterestType = Zinstyp
      Posting.Amount = Betrag
      Posting.Date = Datum
      Posting.PostingType = BuchungsTyp
      Posting.Text = Text
      Posting.Memo = Memo

      'im Journal anfügen
      document.Journal.Add(Posting, PostingEnums.PostingAddFlags.NORMAL)

      'Rückgabewert
      Return Posting
    End Function

    Public Shared Function CreateDefaultJournalPosting(document As Document, Optional ByVal Disconnected As Boolean = False) As JournalPosting
      Dim PostingProposed As JournalPosting
      PostingProposed = CreateEmptyJournalPosting(document, Disconnected:=Disconnected)

      If document IsNot Nothing Then
        ' An empty journal, or one holding only a single temporary entry, is treated as entering
        ' the main claim: the proposal gets type Forderungsänderung and the head's main-claim
        ' values.
        If (document.Journal.Count = 0) OrElse (document.Journal.Count = 1 AndAlso document.Journal.GetLastEntry.IsTemporary) Then
          'Neuanlage oder Hauptforderungs-Modus
          PostingProposed.PostingType = PostingEnums.PostingTypeEnum.Forderungsänderung
          PostingProposed.SetDefaultValues(document.Head.Hauptforderung)
          If document.Head.Hauptforderung.Text IsNot Nothing AndAlso Not document.Head.Hauptforderung.Text.Trim = "" Then
            PostingProposed.Text = document.Head.Hauptforderung.Text
          Else
            PostingProposed.Text = "Hauptforderung"
          End If
          ' A main-claim date in year 1900 or earlier, such as an unset Date, is ignored, and the
          ' date left by SetDefaultValues is kept.
          If document.Head.Hauptforderung.Date.Year > 1900 Then
            PostingProposed.Date = document.Head.Hauptforderung.Date
          End If
        Else
          'Normalfall: Zähle die Buchungstypen und nehme immer den häufigsten. Dadurch bleibt der Buchungstyp im wesentlichen immer gleich. Die Sonderbuchungs-typen werden ignoriert.
          Dim buchungstypzaehler As New Dictionary(Of PostingEnums.PostingTypeEnum, Integer)
          For Each Pos In document.Journal.GetAllListEntries
            ' ZinsenBisHeute and manual-interest postings are not counted, so neither can become
            ' the proposed type.
            If Not (Pos.PostingType = PostingEnums.PostingTypeEnum.ZinsenBisHeute OrElse Pos.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual) Then
              If buchungstypzaehler.ContainsKey(Pos.PostingType) Then
                buchungstypzaehler(Pos.PostingType) += 1
              Else
                buchungstypzaehler.Add(Pos.PostingType, 1)
              End If
            End If
          Next

          ' Only a strictly greater count replaces the leader, so on a tie the type enumerated
          ' first wins, and with nothing counted the type stays Forderungsänderung. Example:
          ' counts Zahlung 3 and Forderungsänderung 2 give Zahlung.
          Dim maxtype As PostingEnums.PostingTypeEnum = PostingEnums.PostingTypeEnum.Forderungsänderung
          Dim maxcount As Integer = 0
          For Each kvp As KeyValuePair(Of PostingEnums.PostingTypeEnum, Integer) In buchungstypzaehler
            If kvp.Value > maxcount Then
              maxtype = kvp.Key
              maxcount = kvp.Value
            End If
          Next

          PostingProposed.PostingType = maxtype
          ' Only a main-claim change copies the head's interest type and rate; other types keep
          ' what the empty posting had.
          If maxtype = PostingEnums.PostingTypeEnum.Forderungsänderung Then
            PostingProposed.InterestType = document.Head.Hauptforderung.InterestType
            PostingProposed.InterestRateValue = document.Head.Hauptforderung.InterestRateValue
          End If
          ' The proposal is dated at the document's last date, or today when the document has
          ' none.
          If Not document.LastDate.HasValue Then
            PostingProposed.Date = Today
          Else
            PostingProposed.Date = document.LastDate.Value
          End If
        End If
      Else
        ' Without a document only defaults with no amount are set; type and date stay as
        ' constructed.
        PostingProposed.SetDefaultValues(betrag:=Nothing)
      End If

      Return PostingProposed
    End Function

    Public Shared Function CreateEmptyRegularPosting(ByVal Doc367 As Document) As RegularPosting
      Dim Post As New RegularPosting(doc:=Doc367)
      Return Post
    End Function

  End Class

End Namespace
