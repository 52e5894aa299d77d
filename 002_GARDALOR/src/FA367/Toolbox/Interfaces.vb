' Declares a public class in the toolbox namespace that has no members.
Namespace FA367.Toolbox
Public Class Interfaces

End Class
End Namespace
