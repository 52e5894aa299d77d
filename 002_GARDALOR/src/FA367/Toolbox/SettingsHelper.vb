Imports System.Configuration

Namespace FA367.Toolbox
Public Class SettingsHelper
    ' Es könnte hilfreich sein, in einem Wörterbuch pro Einstellungs-Config-Datei den letzten Änderungs-
    ' Zeitpunkt zu speichern und nach dem Laden wieder zurückzusetzen, um sicherzugehen, dass kein
    ' falscher Reload zustandekommt.
    Private Shared lastWriteTimeDict As New Dictionary(Of String, DateTime)
    Private Shared configFilePath As String = Nothing

    Private Shared Function GetConfigFilePath() As String
        If configFilePath Is Nothing Then
            ' Initialisieren (beim ersten Mal ausgeführt)
            configFilePath = System.AppDomain.CurrentDomain.SetupInformation.ConfigurationFile
        End If

        Return configFilePath
    End Function

    ''' <summary>
    ''' Returns the previously recorded write time and stores the current one in its place. Returns
    ''' Nothing on the first call for a file, and also when the file does not exist, in which case
    ''' the dictionary is left unchanged.
    ''' </summary>
    Private Shared Function UpdateConfigTimestamp(configFile As String) As DateTime?
        ' Zeitstempel pflegen
        If IO.File.Exists(configFile) Then
            Dim currentWriteTime As DateTime = IO.File.GetLastWriteTime(configFile)
            If lastWriteTimeDict.ContainsKey(configFile) Then
                ' Rückgabe des letzten gemerkten Zeitstempels und
                ' Reinschreiben des aktuellen Zeitstempels
                Dim lastWriteTime As DateTime = lastWriteTimeDict(configFile)
                lastWriteTimeDict(configFile) = currentWriteTime
                Return lastWriteTime
            Else
                ' Zeitstempel erstmalig rein ins Dict
                lastWriteTimeDict.Add(configFile, currentWriteTime)
                ' In a function returning DateTime?, Nothing is a null value rather than
                ' DateTime.MinValue, so callers see HasValue = False.
                Return Nothing ' erstmalig also nichts zurückgeben
            End If
        End If

        Return Nothing
    End Function

    ''' <summary>
    ''' Call this at startup to record a baseline. Otherwise the first ReloadSettingsIfChanged only
    ''' records the timestamp and never reloads.
    ''' </summary>
    Public Shared Sub InitializeConfigTimestamp()
        UpdateConfigTimestamp(GetConfigFilePath)
    End Sub

    Public Shared Sub ReloadSettingsIfChanged(settings As ApplicationSettingsBase)
        Dim configFile As String = GetConfigFilePath()
        Dim lwt As DateTime? = UpdateConfigTimestamp(configFile) ' holen und rücksetzen für den nächsten Speichergang
        If lwt.HasValue Then
            ' The dictionary now holds the current write time and lwt holds the previous one. A
            ' difference means the file was written since the last check.
            If DateTime.Compare(lastWriteTimeDict(configFile), lwt.Value) <> 0 Then
                settings.Reload()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Makes up to three attempts (0 to 2) with a 100 ms pause between them and none after the
    ''' last. If the final attempt fails, the method returns without raising.
    ''' </summary>
    Public Shared Sub SafeSave(settings As ApplicationSettingsBase)
        Const maxRetries As Integer = 2

        For attempt As Integer = 0 To maxRetries
            Try
                settings.Save()
                Exit For ' Erfolgreich gespeichert
            Catch ex As Exception
                ' Bei Speicher-Fehler: Neu laden und Änderungen anwenden
                MergeFromDisk(settings)
                If attempt < maxRetries Then
                    Threading.Thread.Sleep(100)
                End If
            End Try
        Next
    End Sub

    ''' <summary>
    ''' Dirty values must be captured before Reload, because Reload discards unsaved changes.
    ''' Reapplying them afterwards lets local edits win over values read from disk.
    ''' </summary>
    Private Shared Sub MergeFromDisk(settings As ApplicationSettingsBase)
        Try
            ' Dirty Properties in Dictionary sichern (vor Reload)
            Dim dirtyValues As New Dictionary(Of String, Object)
            For Each pv As SettingsPropertyValue In settings.PropertyValues
                If pv.IsDirty Then
                    dirtyValues(pv.Name) = pv.PropertyValue
                End If
            Next

            ' Neu laden von Disk
            settings.Reload()

            ' Dirty-Werte wieder anwenden
            For Each kvp In dirtyValues
                ' Assigning through the indexer marks the property dirty again, so the next Save
                ' attempt writes it.
                settings(kvp.Key) = kvp.Value
            Next
        Catch
            ' Stille Behandlung
        End Try
    End Sub
End Class
End Namespace
