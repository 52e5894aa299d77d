' Treats two documents as equal when their file names match after trimming and lowercasing.
' GetHashCode applies the same normalisation, so hash-based lookups agree with Equals, as in
' Contains with this comparer.
Namespace FA367.DocServer
Public Class DateienComparer
    Implements IEqualityComparer(Of Documents.DocumentBase)

    Public Function Compare(x As Documents.DocumentBase, y As Documents.DocumentBase) As Integer
        Return StrComp(x.Dateiname.Trim.ToLower, y.Dateiname.Trim.ToLower, CompareMethod.Binary)
    End Function

    Public Overloads Function Equals(x As Documents.DocumentBase, y As Documents.DocumentBase) As Boolean Implements IEqualityComparer(Of Documents.DocumentBase).Equals
        Return Compare(x, y) = 0
    End Function

    Private Overloads Function GetHashCode(obj As Documents.DocumentBase) As Integer Implements IEqualityComparer(Of Documents.DocumentBase).GetHashCode
        Return obj.Dateiname.Trim.ToLower.GetHashCode
    End Function
End Class
End Namespace
