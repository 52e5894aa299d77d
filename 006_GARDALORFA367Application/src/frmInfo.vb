''' <summary>
''' Form whose cancel button records cancellation: a click sets Cancelled to True before raising
''' Cancel, so handlers already read True; callers can reset the flag through the property.
''' </summary>
Public Class frmInfo

    Public Event Cancel(sender As Object, e As EventArgs)

    Private _Cancelled As Boolean = False
    Public Property Cancelled As Boolean
        Get
            Return _Cancelled
        End Get
        Set(value As Boolean)
            _Cancelled = value
        End Set
    End Property

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        _Cancelled = True
        RaiseEvent Cancel(Me, EventArgs.Empty)
    End Sub
End Class
