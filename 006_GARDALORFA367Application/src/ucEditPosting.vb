''' <summary>
''' Overridable defaults: EditMode reads None, Buchung reads Nothing, and both setters discard their
''' value, so only an overriding subclass keeps state.
''' </summary>
Public Class ucEditPosting

    Public Overridable Property EditMode As Interfaces.EditMode
        Get
            Return Interfaces.EditMode.None
        End Get
        Set(value As Interfaces.EditMode)

        End Set
    End Property

    Public Overridable Property Buchung As DocServer.Posting
        Get
            Return Nothing
        End Get
        Set(value As DocServer.Posting)

        End Set
    End Property

End Class
