' Declares the BundesBankTools class in the DocServer namespace with no members or state.
Namespace FA367.DocServer
Public Class BundesBankTools


End Class
End Namespace
