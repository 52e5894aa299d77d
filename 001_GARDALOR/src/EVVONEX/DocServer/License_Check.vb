' Subclasses LicenseCheck without adding or overriding any members, so all its behavior is
' inherited.
Imports GARDALOR.Recht
Imports GARDALOR.Recht.Api

Namespace EVVONEX.DocServer
Public Class License_Check
    Inherits LicenseCheck

End Class
End Namespace
