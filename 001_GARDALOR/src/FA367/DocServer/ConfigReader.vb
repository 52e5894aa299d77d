Namespace FA367.DocServer
''' <summary>
''' Reads the configuration from file
''' </summary>
Public Class ConfigReader
	Private _ConfigFileName As String
	Private _EzbFileName As String

	''' <summary>
	''' Default Constructor
	''' </summary>
	Friend Sub New(ConfigFilename As String, EzbFileName As String)
		' Only stores the paths. The files are first read in GetConfiguration.
		Me._ConfigFileName = ConfigFilename
		Me._EzbFileName = EzbFileName
	End Sub

	''' <summary>
	''' Gibt die Konfiguration als Configuration Object zurück - die EZB Daten werden ebenfalls von der Datei geladen und können, werden im Configuration Object gepflegt  
	''' </summary>
	''' <returns>Configuration</returns>
	Public Function GetConfiguration() As Configuration

		' Create Configuration object
		Dim thisConf As New Configuration(Me._ConfigFileName, Me._EzbFileName)
		' Every call reads both files again and returns a new Configuration.
		thisConf.XMLReadConfig()
		thisConf.XMLReadEZB()
		Return thisConf
	End Function

End Class
End Namespace
