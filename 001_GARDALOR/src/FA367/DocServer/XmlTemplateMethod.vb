' An empty abstract class: it has no members and cannot be instantiated directly.
Namespace FA367.DocServer
Public MustInherit Class XmlTemplateMethod
End Class
End Namespace
