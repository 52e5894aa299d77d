' Gläubiger wraps an Adresse built from a name, plus an optional entry date. Sorting orders by
' that date, with undated entries first. List membership compares names only after ClearFillChars
' has normalized them, and AddToList replaces an entry whose normalized name already appears.
' GläubigerListe only holds such a list.
Namespace EVVONEX.DocServer
Public Class Gläubiger
  Implements IComparable(Of Gläubiger)


  Public Class Comparer
    Implements IComparer(Of Gläubiger)

    Public Function Compare(x As Gläubiger, y As Gläubiger) As Integer Implements IComparer(Of Gläubiger).Compare
      Return x.CompareTo(y)
    End Function


  End Class

  Public Adresse As Adresse

  Public EntryDate As DateTime? = Nothing

  Public Sub New(AdressBezeichnung As String)
    Adresse = New Adresse(AdressBezeichnung)
  End Sub



  Public Function CompareTo(other As Gläubiger) As Integer Implements IComparable(Of Gläubiger).CompareTo
    ' Undated sorts before dated, two undated compare equal, and two dated compare by date. For
    ' example, this dated and other undated returns 1, which puts this after other.
    If EntryDate.HasValue AndAlso EntryDate.HasValue Then
      If other.EntryDate.HasValue AndAlso other.EntryDate.HasValue Then
        Return EntryDate.Value.CompareTo(other.EntryDate.Value)
      Else
        Return 1
      End If
    Else
      If other.EntryDate.HasValue Then
        Return -1
      Else
        Return 0

      End If
    End If
  End Function

  ''' <summary>
  ''' A match on the normalized name is removed and Me is appended. The replacement therefore moves
  ''' to the end of the list rather than taking the old position.
  ''' </summary>
  Public Sub AddToList(List As List(Of Gläubiger))
    If Not IsInList(List) Then
      List.Add(Me)
    Else
      Dim d As Gläubiger = FindInList(List)
      List.Remove(d)
      List.Add(Me)
    End If
  End Sub

  Function FindInList(Liste As List(Of Gläubiger)) As Gläubiger
    For Each e As Gläubiger In Liste
      If ClearFillChars(e.Adresse.Name) = ClearFillChars(Adresse.Name) Then
        Return e
      End If
    Next
    Return Nothing
  End Function

  Function IsInList(Liste As List(Of Gläubiger)) As Boolean
    For Each e As Gläubiger In Liste
      If ClearFillChars(e.Adresse.Name) = ClearFillChars(Adresse.Name) Then
        Return True
      End If
    Next
    Return False
  End Function


  ''' <summary>
  ''' " u." becomes "und" before spaces and punctuation are stripped and the result is lowercased.
  ''' So "Müller u. Co." and "Müller und Co." both become "müllerundco" and count as the same
  ''' creditor, while "Müller &amp; Co" becomes "müllerco" and does not.
  ''' </summary>
  Private Function ClearFillChars(Text As String) As String
    Return LCase(Trim(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Replace(Text, " u.", "und"), " ", ""), ".", ""), ",", ""), ";", ""), ":", ""), "?", ""), Chr(34), ""), "'", ""), ">", ""), "<", ""), "=", ""), "(", ""), ")", ""), "|", ""), "%", ""), "§", ""), "/", ""), "\", ""), "*", ""), "&", ""), "+", "")))
  End Function


End Class

Public Class GläubigerListe
  Public Liste As New List(Of Gläubiger)
End Class

End Namespace
