' Locates and checks the two configuration files the document server needs, then hands them to a
' new ConfigReader. GetConfigReader builds default paths next to the executing assembly, creates
' Core367.ini from an embedded resource when it is missing, and reads it through ReadIni, whose
' CoreConfig result carries the configured paths. Each path is then resolved: empty entries fall
' back to defaults, relative ones are anchored to the default folder or the application folder,
' and a missing interest-rate file is copied in from the application folder or the registered
' program's folder. Any file still missing ends in an error message and an ApplicationException.
Option Explicit On

Imports System.IO
Imports System.Reflection.Assembly
Imports System.Xml
Imports Microsoft.VisualBasic.FileIO
Imports Microsoft.Win32
Imports GARDALOR.FA367.Toolbox

Namespace FA367.DocServer
Public Class Core
    Dim _initialized As Boolean = False

    Public Shared Function Filename_CoreIni() As String
        Return "Core367.ini"
    End Function
    Public Shared Function Filename_FaConfig247() As String
        Return "FaConfig.247"
    End Function
    Public Const Filename_Ezb247 As String = "EZB.247"

    ''' <summary>
    ''' Holds the resolved path of Core367.ini; GetConfigReader sets it through its backing field
    ''' before any message uses it, so it is shared state and reflects the most recent call.
    ''' </summary>
    Friend Shared ReadOnly Property IniFileName As String

    ''' <summary>
    ''' Paths read from Core367.ini by ReadIni; a field stays Nothing when its element is absent,
    ''' and in VB a Nothing string compares equal to "", which the empty-path checks in
    ''' GetConfigReader rely on.
    ''' </summary>
    Friend Structure CoreConfig
        Dim Config247Path As String
        Dim Ezb247Path As String
        Dim UserSettingsPath As String
    End Structure


    Friend Shared Function GetConfigReader() As ConfigReader
        Dim Encoding = System.Text.Encoding.Unicode

        ' Every default path is anchored to the folder of the executing assembly and then passed
        ' through Configuration.ConfigFileInSystemPath.
        Dim FaServerDirectoryPath = Path.GetDirectoryName(GetExecutingAssembly.Location)
        Dim FaUserDir = Configuration.ConfigFolder()
        Dim AnwendungsPath = My.Application.Info.DirectoryPath

        Dim ConfigFileName = Configuration.ConfigFileInSystemPath(Path.Combine(FaServerDirectoryPath, Filename_FaConfig247))
        Dim Ezb247Import = Configuration.ConfigFileInSystemPath(Path.Combine(FaServerDirectoryPath, Filename_Ezb247))
        ' Lese die Datei Core367.ini, um darin zu finden, welches die aktuelle Config-Datei ist
        _IniFileName = Filename_CoreIni()
        ' Assigning the backing field sets the shared IniFileName before the existence check and
        ' before every later message that quotes it.
        _IniFileName = Configuration.ConfigFileInSystemPath(Path.Combine(FaServerDirectoryPath, _IniFileName))

        If Not File.Exists(IniFileName) Then
            Messaging.ShowError("Die angegebene Programm-Konfigurationsdatei " & Filename_CoreIni() & "(" & IniFileName & ") ist nicht vorhanden! Das Programm erstellt nun eine Standard-Datei!", Filename_CoreIni() & " nicht vorhanden", Nothing, "")
            Try
                Dim st As New StreamWriter(IniFileName)
                ' WriteLine with extra arguments treats the resource text as a composite format
                ' string, so any {0} and {1} placeholders in it receive the default FaConfig.247
                ' and EZB.247 paths.
                st.WriteLine(My.Resources.Core367.ToString, ConfigFileName, Ezb247Import)
                st.Close()
            Catch ex As Exception
                reporting.ErrorMessage("Fehler beim Schreiben der Core-Config-Datei " & IniFileName & "!", ex)
                ' Rethrowing here means ReadIni is never reached without an ini file.
                Throw New ApplicationException("Die Programm-Konfigurationsdatei " & Filename_CoreIni() & " ist nicht vorhanden! (" & IniFileName & ")")
            End Try
        End If
        ' If the root element is wrong, ReadIni returns an all-Nothing CoreConfig, which then
        ' takes the empty-path branches below.
        Dim config = ReadIni(IniFileName)


        ' An empty entry is tolerated only when the default FaConfig.247 beside the assembly
        ' exists; otherwise startup is aborted.
        If config.Config247Path = "" Then
            If File.Exists(ConfigFileName) Then
                Messaging.ShowError("In der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") ist kein Pfad zur Basiskonfiguration (FaConfig.247) eingetragen! Verwende Standard-Pfad (" & ConfigFileName & ")", "Pfad zur Basiskonfiguration (FaConfig.247) fehlt!", Nothing, IniFileName)
                config.Config247Path = ConfigFileName
            Else
                Messaging.ShowError("In der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") ist kein Pfad zur Basiskonfiguration (FaConfig.247) eingetragen! Standard-Konfiguration (" & ConfigFileName & ") ist nicht vorhanden!", "Datei 'FaConfig.247' fehlt!", Nothing, ConfigFileName)
                Throw New ApplicationException("In der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") ist kein Pfad zur Basiskonfiguration (FaConfig.247) eingetragen!")
            End If
        Else
            ' A path without ":\" counts as relative. Example: "FaConfig.247" becomes <default
            ' folder>\FaConfig.247 when that folder exists, else <application
            ' folder>\FaConfig.247. Path.Combine returns a rooted second argument unchanged.
            If InStr(config.Config247Path, ":\") = 0 Then
                Dim CopySettings247DirOut As String = Path.GetDirectoryName(ConfigFileName)
                If Directory.Exists(CopySettings247DirOut) Then
                    config.Config247Path = Path.Combine(CopySettings247DirOut, config.Config247Path)
                Else
                    config.Config247Path = Path.Combine(My.Application.Info.DirectoryPath, config.Config247Path)
                End If
            End If
            If Not File.Exists(config.Config247Path) Then
                Messaging.ShowError("Die in der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") eingetragene Konfigurationsdatei (" & config.Config247Path & ") ist nicht vorhanden!", "KonfigDatei fehlt: " & Filename_FaConfig247, Nothing, config.Config247Path)
                Throw New ApplicationException("Die in der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") eingetragene Basiskonfigurationsdatei (" & config.Config247Path & ") ist nicht vorhanden!")
            End If
        End If

        ' Unlike the base configuration, an empty interest-rate entry with no default file is not
        ' fatal here; it falls through to the recovery steps and the final check.
        If config.Ezb247Path = "" Then
            If (File.Exists(Ezb247Import)) Then
                Messaging.ShowError("In der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") ist kein Pfad zur Basiskonfiguration (FaConfig.247) eingetragen! Verwende Standard-Pfad (" & Ezb247Import & ")", "Verwende Default-Wert für Zins-Konfig!", Nothing, Ezb247Import)
                config.Ezb247Path = Ezb247Import
            End If
        End If

        ' Only the file name of a relative entry is kept, so "sub\EZB.247" resolves to <default
        ' folder>\EZB.247 rather than keeping the sub folder.
        If (InStr(config.Ezb247Path, ":\") = 0) Then
            Dim FaServerFolder As String = Path.GetDirectoryName(ConfigFileName)
            If Directory.Exists(FaServerFolder) Then
                config.Ezb247Path = Path.Combine(FaServerFolder, Path.GetFileName(config.Ezb247Path))
            Else
                config.Ezb247Path = Path.Combine(My.Application.Info.DirectoryPath, Path.GetFileName(config.Ezb247Path))
            End If
        End If
        If Not File.Exists(config.Ezb247Path) Then

            ' Recovery first looks for a file of the same name in the application folder.
            Dim AnwendungsOrdnerFilepath As String = Path.Combine(My.Application.Info.DirectoryPath, Path.GetFileName(config.Ezb247Path))
            If (Not File.Exists(AnwendungsOrdnerFilepath)) Then
                Try
                    Dim Faname = "FA367 Dokument"
                    Dim CRk As RegistryKey
                    ' Failing that, the folder of the program registered under the "FA367
                    ' Dokument" class is tried; a missing key or value raises an exception that
                    ' the empty Catch swallows, leaving the application-folder candidate in place.
                    CRk = Registry.ClassesRoot.OpenSubKey(Faname, False)

                    Dim CRk_command As RegistryKey
                    CRk_command = CRk.OpenSubKey("shell\open\command", False)
                    Dim Programm As String = CRk_command.GetValue("")
                    CRk_command.Close()
                    CRk.Close()
                    ' Example: a command value "C:\Prog\fa.exe" "%1" is cut at the first %,
                    ' stripped of quotes and trimmed to C:\Prog\fa.exe, which yields
                    ' C:\Prog\EZB.247.
                    AnwendungsOrdnerFilepath = Path.Combine(Path.GetDirectoryName(RTrim(LTrim(Replace(Programm.Split({"%"}, StringSplitOptions.None)(0), """", "")))), Path.GetFileName(config.Ezb247Path))
                Catch ex As Exception

                End Try
            End If
            ' Copying only when candidate and target differ keeps a file from being copied onto
            ' itself; a failed copy only shows a message and leaves the decision to the check
            ' below.
            If config.Ezb247Path <> AnwendungsOrdnerFilepath Then
                If File.Exists(AnwendungsOrdnerFilepath) Then
                    Try
                        FileCopy(AnwendungsOrdnerFilepath, config.Ezb247Path)
                    Catch ex As Exception
                        Messaging.ShowError("Fehler beim Kopieren der Datei " & AnwendungsOrdnerFilepath & vbCrLf & "nach " & config.Ezb247Path, "", Nothing, "")
                    End Try
                End If
            End If

        End If
        ' After defaults and copying, a file that is still missing aborts startup.
        If Not File.Exists(config.Ezb247Path) Then
            Messaging.ShowError("Die in der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") eingetragene Konfigurationsdatei (" & config.Ezb247Path & ") ist nicht vorhanden!", "Zins-Konfig-Datei EZB247 nicht vorhanden!", Nothing, config.Ezb247Path)
            Throw New ApplicationException("Die in der Programm-Konfigurationsdatei " & Filename_CoreIni() & " (" & IniFileName & ") eingetragene Basiskonfigurationsdatei (" & config.Ezb247Path & ") ist nicht vorhanden!")
        End If

        Return _GetConfigReader(config.Config247Path, config.Ezb247Path)
    End Function

    Private Shared Function _GetConfigReader(ConfigFile As String, ezbFile As String) As ConfigReader
        Return New ConfigReader(ConfigFile, ezbFile)
    End Function


    ''' <summary>
    ''' The first element must be CoreConfiguration; each later element is matched by name and its
    ''' path is read with xmlTools.ReadPath. If the first element has another name, a message box
    ''' appears and the default, all-Nothing CoreConfig is returned. Elements may come in any order,
    ''' and a repeated element overwrites the earlier value.
    ''' </summary>
    Private Shared Function ReadIni(filename As String) As CoreConfig
        Dim result As New CoreConfig
        Dim foundCorrectCoreConfig As Boolean = False

        ' With XmlResolver set to Nothing, the reader does not fetch external DTDs or entities
        ' named in the file.
        Using myXmlTextReader As XmlReader = New XmlTextReader(filename) With {.XmlResolver = Nothing}
        With myXmlTextReader
            While .Read
                Select Case .NodeType

                    Case XmlNodeType.Element
                        If .Name = "CoreConfiguration" Then
                            foundCorrectCoreConfig = True
                        ElseIf Not foundCorrectCoreConfig Then
                            Console.WriteLine("Fehler: Keine interne (Programm-)Konfiguration (CoreConfiguration) der Forderungsaufstellung")
                            MsgBox("Die angegebene Datei (" & filename & ") ist keine CoreConfiguration!")
                            Return Nothing
                        Else
                            Select Case .Name
                                Case "Settings247"
                                    result.Config247Path = xmlTools.ReadPath(myXmlTextReader)
                                Case "UserSettings"
                                    result.UserSettingsPath = xmlTools.ReadPath(myXmlTextReader)
                                Case "InterestRates"
                                    result.Ezb247Path = xmlTools.ReadPath(myXmlTextReader)
                                Case Else
                                    ' Unknown element names are logged and skipped rather than
                                    ' aborting, so extra tags do not block startup.
                                    reporting.WriteError("Fehler in Core.ReadIni: Unbekannter Elementname (Tag) in " & filename & ": '" & .Name & "'", Nothing)
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Elementname: " & .Name)
                            End Select
                        End If
                    ' Text and comment nodes are only echoed to the console; element values reach
                    ' the result solely through ReadPath.
                    Case XmlNodeType.Text
                        Console.WriteLine("Es folgt ein Text: " + .Value)
                    Case XmlNodeType.Comment
                        Console.WriteLine("Es folgt ein Kommentar: " + .Value)
                End Select
            End While
            .Close()
        End With
        End Using
        Return result
    End Function
End Class
End Namespace
