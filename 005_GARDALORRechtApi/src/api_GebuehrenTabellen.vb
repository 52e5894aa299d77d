''' <summary>
''' Two lists of fee tables, held under the keys rvg and gkg.
''' </summary>
Public Class api_GebuehrenTabellen
    Public Property rvg As List(Of api_GebuehrenTabelle)
    Public Property gkg As List(Of api_GebuehrenTabelle)
End Class
