Imports Newtonsoft.Json
Public Class globals
''' <summary>
''' Shared access point to the project's application settings.
''' </summary>
Public Shared ReadOnly Property Settings As My.MySettings
    Get
        Return My.Settings
    End Get
End Property

    Public Shared MinimumSusDate As Date = #1/1/2024#
End Class
