Imports GARDALOR.FA367.DocServer

Public Class ucViewInterestExpiration

    Private WithEvents _Session As Session

    Private WithEvents _application As FaApplication

    Public Sub Initialize(Application As FaApplication)

        _application = Application

        ' Session is read once here; a later replacement isn't picked up.
        _Session = Application.Session

    End Sub

End Class
