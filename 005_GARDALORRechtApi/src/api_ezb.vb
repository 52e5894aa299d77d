''' <summary>
''' API handler specialized on its own type, adding no members of its own.
''' </summary>
Public Class api_ezb
    Inherits api_handler(Of api_ezb)

End Class
