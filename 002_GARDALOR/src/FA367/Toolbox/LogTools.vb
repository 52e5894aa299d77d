' Writes timestamped lines to a single log file under the user's application-data folder, and logs
' machine details gathered from the environment, the registry and WMI. LogMessage is the one write
' path. It filters by level, fixes GlobalConfig.LogFilePath on its first accepted call, and
' appends under a shared lock. GetLogDirectory builds and creates the Logs folder that file
' naming, cleanup and the folder opener all use. LogEnvironmentInfo adds the RAM, CPU and screen
' loggers after its own lines.
Imports System.IO
Imports System.Management
Imports System.Windows
Imports Microsoft.Win32
Namespace FA367.Toolbox
Public Class LogTools

    ''' <summary>
    ''' Guards both the one-time choice of the log path and each append, so concurrent callers
    ''' cannot pick different files or write to the file at the same time.
    ''' </summary>
    Private Shared ReadOnly logSyncLock As New Object()
    Private Shared MaxLogFiles As Integer = 5 ' Maximale Anzahl an Log-Dateien
    Private Shared MaxFileSize As Long = 20 * 1024 * 1024 ' 20 MB

    ''' <summary>
    ''' Deletes *.log files whose creation time is more than seven days before now. For example, run
    ''' at noon on day 10, it removes a file created before noon on day 3. Each delete has its own
    ''' Try, so a locked file is skipped and the remaining files are still checked.
    ''' </summary>
    Public Shared Sub CleanOldLogFiles()
        Dim logDirectory = GetLogDirectory()
        If Directory.Exists(logDirectory) Then
            Dim logFiles = Directory.GetFiles(logDirectory, "*.log")
            Dim cutoffDate = DateTime.Now.AddDays(-7)

            Try
                For Each logFile In logFiles
                    Dim fileInfo As New FileInfo(logFile)

                    If fileInfo.CreationTime < cutoffDate Then
                        Try
                            fileInfo.Delete()
                        Catch ex As Exception
                        End Try
                    End If
                Next
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Without a name the file is e.g. BELTENIX367_2024-06-13_14_05_30.log. Two calls in the same
    ''' second give the same path. A given name is used unchanged, without a timestamp.
    ''' </summary>
    Public Shared Function GetLogFilePath(Optional LogFileName As String = "") As String
        ' Erstellt den Log-Dateipfad im Anwendungsdatenverzeichnis
        Dim logDirectory = GetLogDirectory()
        ' Uses second resolution, with underscores instead of colons because Windows file names
        ' cannot contain colons.
        Dim timestamp As String = DateTime.Now.ToString("yyyy-MM-dd_HH_mm_ss")

        If LogFileName = "" Then
            LogFileName = $"BELTENIX367_{timestamp}.log"
        End If

        Return Path.Combine(logDirectory, LogFileName)
    End Function

    ''' <summary>
    ''' Combines the application-data folder, the company name, the product name and Logs, or uses a
    ''' fixed fallback folder when the info object is missing. It then creates the folder, so it
    ''' exists when the path is returned.
    ''' </summary>
    Private Shared Function GetLogDirectory() As String
        ' Erstellt das Log-Verzeichnis, falls es nicht existiert
        Dim logDirectory As String

        ' Verwenden Sie My.Application.Info zur Ermittlung von Firmname und Produktname
        If My.Application.Info IsNot Nothing Then
            logDirectory = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData),
                                        My.Application.Info.CompanyName,
                                        My.Application.Info.ProductName)
        Else
            logDirectory = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "FA367 - Application")
        End If

        logDirectory = Path.Combine(logDirectory, "Logs")
        If Not Directory.Exists(logDirectory) Then
            Directory.CreateDirectory(logDirectory)
        End If

        Return logDirectory
    End Function

    ''' <summary>
    ''' The cached path was fixed earlier, so if its folder has since been deleted it is recreated
    ''' here before the append.
    ''' </summary>
    Private Shared Sub EnsureLogDirectoryExists(LogFilePath As String)
        ' Stellt sicher, dass das Verzeichnis existiert
        Dim logDirectory = Path.GetDirectoryName(LogFilePath)
        If Not Directory.Exists(logDirectory) Then
            Directory.CreateDirectory(logDirectory)
        End If
    End Sub

    ''' <summary>
    ''' Appends one timestamped line to the log file. LogFileName matters only on the first call
    ''' that passes the level filter, because that call fixes GlobalConfig.LogFilePath; names passed
    ''' later are ignored.
    ''' </summary>
    Public Shared Sub LogMessage(message As String, Optional LogFileName As String = "", Optional LogLevel As GlobalConfig.LogLevelEnum = GlobalConfig.LogLevelEnum.Errors, Optional TempLogLevel As GlobalConfig.LogLevelEnum = GlobalConfig.LogLevelEnum.None)
        'Erstellt Log-Einträge in die Log-Datei
        Dim myLogLevel = If(TempLogLevel > GlobalConfig.LogLevel, TempLogLevel, GlobalConfig.LogLevel)
        ' The effective level is the higher of TempLogLevel and the global level. Example: with a
        ' global level of Warnings (2) and a message at Info (3), TempLogLevel None drops the
        ' message because 3 > 2, while TempLogLevel Debug (4) writes it. The default message
        ' level, Errors (1), is dropped only when the global level is None.
        If LogLevel > myLogLevel Then Exit Sub
        SyncLock logSyncLock
            ' The empty check and the assignment sit inside the lock, so two first callers cannot
            ' each build a path with a different timestamp.
            If GlobalConfig.LogFilePath = "" Then GlobalConfig.LogFilePath = GetLogFilePath(LogFileName)
        End SyncLock
        'Datum und Zeit Format: 2024-06-13 14:05:30.123
        Dim formattedDateTime As String = DateTime.Now.ToString("yyyy-MM-dd HH:mm:ss.fff")
        Dim logMessage As String = $"[{formattedDateTime}] {message}"

        ' Locken, um Gleichzeitigkeitsprobleme zu vermeiden
        SyncLock logSyncLock
            ' I/O errors from the append are caught and the message is dropped instead of reaching
            ' the caller.
            Try
                EnsureLogDirectoryExists(GlobalConfig.LogFilePath)
                File.AppendAllText(GlobalConfig.LogFilePath, logMessage & Environment.NewLine)
            Catch ex As Exception
            End Try
        End SyncLock
    End Sub

    ''' <summary>
    ''' Logs the assembly location, OS and process bitness, runtime version, user, machine and
    ''' working directory, then the RAM, CPU and screen lines. All of these use the default Errors
    ''' level, so they are written unless logging is set to None.
    ''' </summary>
    Public Shared Sub LogEnvironmentInfo()
        ' Speicherort der ausführenden Assembly protokollieren
        Dim executingAssemblyLocation = Reflection.Assembly.GetExecutingAssembly().Location
        LogMessage($"Die ausführende Assembly ist: {executingAssemblyLocation}")

        ' Betriebssystem und Prozessarchitektur protokollieren
        Dim dotNetVersion As String = Environment.Version.ToString()
        Dim isOS64Bit As Boolean = Environment.Is64BitOperatingSystem
        Dim isProcess64Bit As Boolean = Environment.Is64BitProcess
        Dim userName As String = Environment.UserName
        Dim machineName As String = Environment.MachineName
        Dim currentDirectory As String = Environment.CurrentDirectory

        ' Informationen formatieren und protokollieren
        LogMessage($"Betriebssystem: {If(isOS64Bit, "64-Bit", "32-Bit")}, Prozess: {If(isProcess64Bit, "64-Bit", "32-Bit")}")
        LogMessage($".NET-Version: {dotNetVersion}")
        LogMessage($"Benutzer: {userName}, Computer: {machineName}")
        LogMessage($"Anwendungsverzeichnis: {currentDirectory}")

        ' RAM-Informationen
        LogRAMInfo()
        ' CPU-Informationen
        LogCPUInfo()
        ' Bildschirmauflösung
        LogScreenResolution()

    End Sub

    Public Shared Sub LogInstalledDotNetVersions()
        ' Pfad zur Registry, wo die installierten .NET Frameworks eingetragen sind
        Dim regPath As String = "SOFTWARE\Microsoft\NET Framework Setup\NDP\"

        ' Öffne den Schlüssel als Lesezugriff
        Using key As RegistryKey = Registry.LocalMachine.OpenSubKey(regPath)
            ' Durchlaufen Sie alle Unterschlüssel vorhanden
            For Each subKeyName As String In key.GetSubKeyNames()
                ' Subkeys without a Version value return the empty default and are skipped, so
                ' only entries that carry a version string are logged.
                Using subKey As RegistryKey = key.OpenSubKey(subKeyName)
                    Dim displayVersion As String = subKey.GetValue("Version", "").ToString()
                    If Not String.IsNullOrEmpty(displayVersion) Then
                        LogMessage($"Installierte .NET-Version: {subKeyName} - {displayVersion}")
                    End If
                End Using
            Next
        End Using
    End Sub

    Public Shared Sub LogCPUInfo()
        ' Writes one line for each Win32_Processor instance, so a machine with two processor
        ' packages gets two lines.
        Using mosProcessor As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
            Using mocProcessor As ManagementObjectCollection = mosProcessor.Get()
                For Each moProcessor As ManagementObject In mocProcessor
                    Dim name = moProcessor("Name").ToString()
                    Dim cores = moProcessor("NumberOfCores").ToString()
                    Dim logicalProcessors = moProcessor("NumberOfLogicalProcessors").ToString()
                    LogMessage($"CPU: {name}, Kerne: {cores}, Logische Prozessoren: {logicalProcessors}")
                Next
            End Using
        End Using
    End Sub

    Public Shared Sub LogRAMInfo()
        Using mosRam As New ManagementObjectSearcher("SELECT * FROM Win32_OperatingSystem")
            Using mocRam As ManagementObjectCollection = mosRam.Get()
                For Each moRam As ManagementObject In mocRam
                    ' WMI reports these sizes in kilobytes, and integer division truncates them to
                    ' whole megabytes; for example, 16777216 KB becomes 16384 MB.
                    Dim totalMemory = (CLng(moRam("TotalVisibleMemorySize")) \ 1024).ToString()
                    Dim freeMemory = (CLng(moRam("FreePhysicalMemory")) \ 1024).ToString()
                    LogMessage($"RAM: Gesamtspeicher {totalMemory} MB, Verfügbarer Speicher {freeMemory} MB")
                Next
            End Using
        End Using
    End Sub

    Public Shared Sub LogScreenResolution()
        ' Logs only the primary screen's full bounds in pixels; other monitors are not reported.
        Dim resolution As String = $"{Forms.Screen.PrimaryScreen.Bounds.Width}x{Forms.Screen.PrimaryScreen.Bounds.Height}"
        LogMessage($"Bildschirmauflösung: {resolution}")
    End Sub

    ''' <summary>
    ''' Opens the log folder in Explorer and shows any failure in a message box instead of throwing
    ''' it.
    ''' </summary>
    Public Shared Sub OpenLogFolder()
        Try
            ' Holen Sie den Pfad zum Log-Ordner über die Methode GetLogDirectory()
            Dim logFolder As String = GetLogDirectory()

            ' Überprüfen, ob der Ordner existiert, bevor Sie versuchen, ihn zu öffnen
            If Directory.Exists(logFolder) Then
                ' Öffnen Sie den Ordner im Datei-Explorer
                Process.Start("explorer.exe", logFolder)
            Else
                MsgBox($"Der Log-Ordner existiert nicht:{vbCrLf}{logFolder}", vbExclamation, "Log-Ordner nicht gefunden")
            End If
        Catch ex As Exception
            MsgBox($"Fehler beim Öffnen des Log-Ordners: {ex.Message}", vbCritical, "Fehler")
        End Try
    End Sub

End Class
End Namespace
