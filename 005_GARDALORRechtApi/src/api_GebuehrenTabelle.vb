''' <summary>
''' Describes one fee table whose rows arrive in matrix, and builds sorted_matrix lazily on first
''' read, ordering those rows by ascending SchwellWert.
''' </summary>
Public Class api_GebuehrenTabelle

 Public Class SortLastDecimalFirst
  Implements IComparer(Of Decimal)

  Public Function Compare(x As Decimal, y As Decimal) As Integer Implements IComparer(Of Decimal).Compare
   'sort by last first
   Return Decimal.Compare(y, x)
  End Function
 End Class

 Public Property type As String
 Public Property title As String
 Public Property name As String
 Public enum_value As Integer
 Public valid_from As DateTime?
 Public mindest_gebuehr As Decimal
 Public matrix As List(Of api_GebuehrenMatrix)

 Private _sorted_matrix As SortedList(Of Decimal, api_GebuehrenMatrix)
 Public ReadOnly Property sorted_matrix As SortedList(Of Decimal, api_GebuehrenMatrix)
  Get
   ' Builds only when missing or empty, so once it holds rows, later changes to matrix are not
   ' picked up.
   If _sorted_matrix Is Nothing OrElse _sorted_matrix.Count = 0 Then
    _sorted_matrix = New SortedList(Of Decimal, api_GebuehrenMatrix)
    For Each m In matrix
     ' SortedList.Add throws if two rows share the same SchwellWert.
     _sorted_matrix.Add(m.SchwellWert, m)
    Next
   End If

   Return _sorted_matrix
  End Get
 End Property


 Public Const TABLE_TYPE_RVG As String = "RVG"
 Public Const TABLE_TYPE_GKG As String = "GKG"

End Class
