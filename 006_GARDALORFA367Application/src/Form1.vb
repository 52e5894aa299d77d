''' <summary>
''' Declares a form class that adds no members or logic of its own here.
''' </summary>
Public Class Form1

End Class
