' Nested generic event arguments that carry the old and new values and a Cancelled flag, which
' starts False.
Namespace FA367.DocServer
Public Class PostingEventArgs
    Public Class PostingChangedEventArgs(Of T)
        Inherits EventArgs

        Public Sub New()
            MyBase.New
            Me.Cancelled = False
        End Sub

        Public NewValue As T
        Public OldValue As T
        Public Cancelled As Boolean
    End Class
End Class
End Namespace
