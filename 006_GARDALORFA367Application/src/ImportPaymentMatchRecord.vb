' Scores one bank payment line against a list of cache records and decides whether the payment can
' be imported automatically. ProcessCacheRecords calls CalculateScore for each record, keeps the
' two highest scorers in Matches, and sets AutoImport from the gap between them. CalculateScore
' adds points for holder, name, reference fields, IBAN and amount matches. All weights and
' thresholds come from Parent.scores, so Parent must be set before processing.
Imports GARDALOR.FA367.FManager
Imports GARDALOR.FA367.Application.Tools

Public Class ImportPaymentMatchRecord

	Property Parent As ImportPaymentMatchFile
	Property Datum As Date?
	Property Auftraggeber As String
	Property Verwendungszweck As String
	Property IBAN As String

	Property Betrag As Decimal?

	Property AutoImport As Boolean?

	''' <summary>
	''' Holds at most two entries in ascending score order, so the last element is the best
	''' candidate.
	''' </summary>
	Property Matches As List(Of ImportPaymentCacheRecordmatchWrapper)

	Public Sub New(Parent As ImportPaymentMatchFile)
		Me.Parent = Parent
	End Sub

	Class ImportPaymentCacheRecordmatchWrapper
		Property FindFile As String
		Property Score As Integer?

		Property CacheRecord As CacheRecord
	End Class

	''' <summary>
	''' Never reports equality, so a SortedList built with it accepts several entries with the same
	''' score instead of throwing on a duplicate key.
	''' </summary>
	Private Class DuplicateKeyComparer(Of TKey As IComparable(Of TKey))
		Implements IComparer(Of TKey)

		Public Function Compare(x As TKey, y As TKey) As Integer Implements IComparer(Of TKey).Compare
			Dim result As Integer = x.CompareTo(y)
			If result = 0 Then
				Return 1 ' Handle equality as being greater
			Else
				Return result
			End If
		End Function

	End Class

	''' <summary>
	''' Records with a score of zero or less are never kept.
	''' </summary>
	Friend Sub ProcessCacheRecords(cacheRecords As List(Of CacheRecord))

		Dim sorted As New SortedList(Of Integer, ImportPaymentCacheRecordmatchWrapper)(New DuplicateKeyComparer(Of Integer))

		For Each rec In cacheRecords
			Dim score = CalculateScore(rec)
			If score > 0 Then
				Dim newEntry = New ImportPaymentCacheRecordmatchWrapper With {
					.FindFile = rec.Fullpath,
					.Score = score,
					.CacheRecord = rec
				}
				' After two entries exist, a newcomer replaces the lowest one only if it scores
				' strictly higher, so a tie with the lowest keeps the earlier record.
				If sorted.Count < 2 Then
					sorted.Add(score, newEntry)
				Else
					If score > sorted.Keys.Min() Then
						sorted.RemoveAt(0) ' Entferne den Eintrag mit dem niedrigsten Score
						sorted.Add(score, newEntry) ' Füge den neuen Eintrag hinzu
					End If
				End If
			End If
		Next
		Me.Matches = sorted.Values.ToList()

		If Matches.Count > 0 Then
			Dim scoreBest As Integer? = Matches(Matches.Count - 1).Score
			' With only one match the runner-up counts as 0, so the gap equals the best score.
			Dim scoreSecond As Integer? = If(Matches.Count > 1, Matches(0).Score, 0)
			Dim istMatch As Boolean? = scoreBest >= Parent.scores.ScoreSchwellenwert
			If Not istMatch.HasValue OrElse istMatch.Value Then
				' Example: threshold 50, minimum gap 20, best 80 and second 55 gives a gap of 25,
				' so AutoImport becomes True. Otherwise AutoImport is left unchanged.
				If (scoreBest - scoreSecond >= Parent.scores.ScoreMindestabstand AndAlso istMatch.HasValue) Then
					AutoImport = True
				End If
			End If
		End If

	End Sub

	''' <summary>
	''' The Integer weights double as switches: a weight of 0 turns its check off. Contributions add
	''' up, so one record can score in several categories.
	''' </summary>
	Private Function CalculateScore(cache As CacheRecord) As Integer

		Dim score As Integer = 0

		' The account holder scores once, found in Auftraggeber or, failing that, in
		' Verwendungszweck.
		If CleanString(cache.SchuldnerKontoinhaber) <> "" AndAlso Parent.scores.ScoreKontoinhaber Then
			If Not String.IsNullOrEmpty(Auftraggeber) AndAlso CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerKontoinhaber)) Then
				score += Parent.scores.ScoreKontoinhaber
			ElseIf Not String.IsNullOrEmpty(Verwendungszweck) AndAlso CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerKontoinhaber)) Then
				score += Parent.scores.ScoreKontoinhaber
			End If


		End If

		' Name matching runs separately for Auftraggeber and for Verwendungszweck, so one record
		' can earn name points from both fields. Surname and first name together earn the full
		' weight, the surname alone half and the first name alone a tenth. With a weight of 30
		' those are 30, 15 and 3.
		If Not String.IsNullOrEmpty(CleanString(Auftraggeber)) AndAlso Parent.scores.ScoreKontoinhaber Then
			If Not String.IsNullOrEmpty(CleanString(cache.SchuldnerName)) AndAlso Not String.IsNullOrEmpty(CleanString(cache.SchuldnerVorname)) Then
				If CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerName)) AndAlso CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber
				ElseIf CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerName)) Then
					' The division yields a Double that is rounded back to Integer when it is
					' added to the score.
					score += Parent.scores.ScoreKontoinhaber / 2
				ElseIf CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber / 10
				End If
			ElseIf Not String.IsNullOrEmpty(CleanString(cache.SchuldnerName)) Then
				If CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerName)) Then
					score += Parent.scores.ScoreKontoinhaber / 2
				End If
			ElseIf Not String.IsNullOrEmpty(CleanString(cache.SchuldnerVorname)) Then
				If CleanString(Auftraggeber).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber / 10
				End If
			End If
		End If

		If Not String.IsNullOrEmpty(CleanString(Verwendungszweck)) AndAlso Parent.scores.ScoreKontoinhaber Then
			If Not String.IsNullOrEmpty(CleanString(cache.SchuldnerName)) AndAlso Not String.IsNullOrEmpty(CleanString(cache.SchuldnerVorname)) Then
				If CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerName)) AndAlso CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber
				ElseIf CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerName)) Then
					score += Parent.scores.ScoreKontoinhaber / 2
				ElseIf CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber / 10
				End If
			ElseIf Not String.IsNullOrEmpty(CleanString(cache.SchuldnerName)) Then
				If CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerName)) Then
					score += Parent.scores.ScoreKontoinhaber / 2
				End If
			ElseIf Not String.IsNullOrEmpty(CleanString(cache.SchuldnerVorname)) Then
				If CleanString(Verwendungszweck).Contains(CleanString(cache.SchuldnerVorname)) Then
					score += Parent.scores.ScoreKontoinhaber / 10
				End If
			End If

		End If

		With Parent.scores
			CompareVerwendungszweck(cache.Vertragsnummer, score, .ScoreVertragsnummer, .ScoreVertragsnummerTolerant)
			CompareVerwendungszweck(cache.Debitor, score, .ScoreDebitor, .ScoreDebitorTolerant)
			CompareVerwendungszweck(cache.Aktenzeichen, score, .ScoreAktenzeichen, .ScoreAktenzeichenTolerant)

			If Parent.scores.ScoreObjektsuche Then
				' Each semicolon-separated search term is scored on its own, so several terms can
				' each add points.
				For Each i In Split(cache.ObjektSuche, ";")
					CompareVerwendungszweck(i, score, .ScoreObjektsuche, .ScoreObjektsucheTolerant)
				Next
			End If

			If .ScoreIBAN Then
				' Only equal IBANs count, compared after CleanString, and both must be non-empty.
				If Not String.IsNullOrEmpty(CleanString(cache.SchuldnerIBAN)) AndAlso Not String.IsNullOrEmpty(CleanString(IBAN)) AndAlso CleanString(IBAN) = CleanString(cache.SchuldnerIBAN) Then
					score += .ScoreIBAN
				End If
			End If

			' ScoreRestForderungen also gates the inverse score below.
			If Betrag.HasValue AndAlso .ScoreRestForderungen Then
				Dim betragAbs As Decimal = Math.Abs(Betrag.Value)
				'Try best match
				If {cache.Restschuld, cache.RestHF, cache.RestVzKosten, cache.RestKosten, cache.RestHfZinsen, cache.RestKostenZinsen}.Any(Function(r) r = betragAbs) Then
					score += .ScoreRestForderungen
				ElseIf cache.Restschuld < betragAbs Then
					score += .ScoreRestForderungenInvers

				End If
			End If

		End With
		Return score
	End Function

	''' <summary>
	''' Tries a raw, case-sensitive containment first and falls back to comparing the CleanString
	''' versions with the tolerant weight. The tolerant check runs only when the exact weight is
	''' also non-zero. Adds to the caller's score through ByRef.
	''' </summary>
	Private Function CompareVerwendungszweck(cacheField As String, ByRef totalScore As Integer, scoreExact As Integer, scoreTolerant As Integer) As Boolean

		If Not String.IsNullOrEmpty(cacheField) AndAlso Not String.IsNullOrEmpty(Verwendungszweck) Then

			If scoreExact Then
				If Verwendungszweck.Contains(cacheField) Then
					totalScore += scoreExact
					Return True
				End If

				If Not String.IsNullOrEmpty(CleanString(cacheField)) AndAlso Not String.IsNullOrEmpty(CleanString(Verwendungszweck)) AndAlso scoreTolerant Then
					If CleanString(Verwendungszweck).Contains(CleanString(cacheField)) Then
						totalScore += scoreTolerant
						Return True
					End If
				End If
			End If
		End If
		' The Boolean result only reports whether points were added. CalculateScore ignores it.
		Return False
	End Function

End Class
