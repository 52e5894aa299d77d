' Generic helpers that return the smallest or largest of any number of comparable values, scanning
' them once with CompareTo.
Namespace FA367.DocServer
Public Class Tools

    Public Shared Function Min(Of T As IComparable(Of T))(ByVal ParamArray data() As T) As T
        If (data.Length = 0) Then
            Throw New ArgumentException()
        ElseIf (data.Length = 1) Then
            Return data(0)
        End If

        Dim i As Integer
        Dim minValue As T = data(0)
        For i = 1 To data.Length - 1
            ' The strict comparison keeps the earliest of equal values, so Min(3, 1, 2) returns 1;
            ' an empty call throws ArgumentException.
            If data(i).CompareTo(minValue) < 0 Then
                minValue = data(i)
            End If
        Next
        Return minValue
    End Function

    Public Shared Function Max(Of T As IComparable(Of T))(ByVal ParamArray data() As T) As T
        If (data.Length = 0) Then
            Throw New ArgumentException()
        ElseIf (data.Length = 1) Then
            Return data(0)
        End If

        Dim i As Integer
        Dim maxValue As T = data(0)
        For i = 1 To data.Length - 1
            If data(i).CompareTo(maxValue) > 0 Then
                maxValue = data(i)
            End If
        Next
        Return maxValue
    End Function
End Class
End Namespace
