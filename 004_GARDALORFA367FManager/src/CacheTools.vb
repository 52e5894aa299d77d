' Collects paths of *.367 files from a folder, its immediate subfolders and their subfolders, and
' can wrap them in FileInfo objects. GetFiles does the scan, skips folders whose name starts with
' a dot, and stores its result and folder in shared fields. GetFileInfos runs a scan and indexes
' the result by normalized path. ClearFiles empties the stored list but leaves the stored folder.
Option Strict On
Imports GARDALOR.FA367.Toolbox

Public Class CacheTools
    Private Shared _Files As List(Of String)
    Private Shared _Folder As String = ""

    Public Shared Sub ClearFiles()
        _Files = New List(Of String)
    End Sub

    Public Shared Function GetFileInfos(Folder As String, Optional force As Boolean = True) As Dictionary(Of String, IO.FileInfo)
        LogTools.LogMessage($"GetFileInfos(Folder={Folder}, force={force})", "", GlobalConfig.LogLevelEnum.Debug, GlobalConfig.LogLevelEnum.None)

        ' The local _Files shadows the shared field, and GetFiles updates the shared one itself.
        Dim _Files As List(Of String) = GetFiles(Folder, force)

        Dim RetVal As New Dictionary(Of String, IO.FileInfo)

        For Each File In _Files
            Try
                ' Keys are trimmed and lowercased, so C:\A\x.367 and c:\a\X.367 share the key
                ' c:\a\x.367 and only the first is kept; a path that FileInfo rejects is skipped.
                If Not RetVal.ContainsKey(File.Trim.ToLower) Then
                    Dim aFileInfo As New IO.FileInfo(File)
                    RetVal.Add(File.Trim.ToLower, aFileInfo)
                End If
            Catch ex As Exception

            End Try
        Next

        Return RetVal
    End Function

    Public Shared Function GetFiles(Folder As String, Optional force As Boolean = True) As List(Of String)
        Dim RetVal As New List(Of String)
        Try
            ' A failure here is reported via Messaging.ShowErrBox, and the scan continues with an
            ' empty list.
            RetVal = IO.Directory.GetFiles(Folder, "*.367", IO.SearchOption.TopDirectoryOnly).ToList
        Catch ex As Exception
            Messaging.ShowErrBox("Fehler: Cache kann nicht verarbeitet werden!" & vbCrLf _
                        & "Fehler beim Laden des Verzeichnis-Inhalts des Ordners '" & Folder & "'" & vbCrLf _
                        & "Bitte prüfen Sie Ihre Pfad-Einstellungen und das lokale Benutzerverzeichnis 'AppData'!", ex, MessageBoxButtons.OK, MessageBoxIcon.Hand)
        End Try

        Dim SubDirectories As New List(Of String)
        Try
            SubDirectories = IO.Directory.GetDirectories(Folder).ToList
        Catch ex As Exception

        End Try
        ' BasePaths starts with every first-level folder, as full paths the way GetDirectories
        ' returns them, and then gains their children below; deeper levels are never searched.
        Dim BasePaths As List(Of String) = (From d In SubDirectories Select d).ToList

        If SubDirectories IsNot Nothing Then
            For Each subdir In SubDirectories
                Dim filename = IO.Path.GetDirectoryName(subdir)
                ' A dot-named first-level folder contributes no children here and is itself
                ' skipped in the next loop.
                If IO.Path.GetFileName(subdir).StartsWith(".") Then Continue For

                Dim subfullpath As String = IO.Path.Combine(Folder, subdir)

                Try
                    BasePaths.AddRange(IO.Directory.GetDirectories(subfullpath).ToList)
                Catch ex As Exception

                End Try
            Next
        End If

        For Each SubDir In BasePaths
            If IO.Path.GetFileName(SubDir).StartsWith(".") Then Continue For


            Dim fullpath As String = IO.Path.Combine(Folder, SubDir)
            Try
                Dim _subfiles = IO.Directory.GetFiles(SubDir, "*.367", IO.SearchOption.TopDirectoryOnly)
                If _subfiles IsNot Nothing AndAlso _subfiles.Count > 0 Then
                    If RetVal IsNot Nothing Then
                        RetVal.AddRange(_subfiles)
                    Else
                        RetVal = _subfiles.ToList
                    End If
                End If
            Catch ex As Exception

            End Try
        Next

        _Files = RetVal
        _Folder = Folder
        Return RetVal
    End Function

End Class
