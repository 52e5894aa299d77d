' An empty public class in the DocServer namespace, with no members.
Namespace FA367.DocServer
Public Class xmlTools2
End Class
End Namespace
