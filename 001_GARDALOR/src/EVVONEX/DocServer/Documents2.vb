' Declares an empty public class with no members or behavior of its own.
Namespace EVVONEX.DocServer
Public Class Documents2

End Class
End Namespace
