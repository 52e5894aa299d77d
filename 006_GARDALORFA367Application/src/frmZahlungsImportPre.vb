' Lets the user pick a JSON payment-import definition, list the export files it matches, and stage
' a chosen file for import, with CSV files in the processing and done folders shown alongside.
' Selecting a definition, creating one or editing one sets _currentDefinition, which export
' listing, path building and import preparation all read afterwards. Preparing an import passes
' the selected export file to ImportPaymentController.FetchImport and then refreshes the
' processing and done lists. From there a processing file can be opened externally or passed to
' the locked matching process. Button states are recomputed from the list selections after every
' change.
Imports DevExpress.Utils.Drawing
Imports Newtonsoft.Json
Imports GARDALOR.FA367.Toolbox
Imports GARDALOR.Recht.Api.ApiManager.ApiParam
Imports System.Configuration.Assemblies
Imports System.Data.SqlClient
Imports System.IO
Imports System.Security.Cryptography

Public Class frmZahlungsImportPre
    ''' <summary>
    ''' Filled in the same loop and order as lstDefinitions, so an index in one list refers to the
    ''' same definition file in the other.
    ''' </summary>
    Private _ListOfDefinitions As New List(Of ImportPaymentDefinition)
    ''' <summary>
    ''' Definition whose export directory and file spec drive the export list and the paths of found
    ''' export files; it is Nothing after a failed load.
    ''' </summary>
    Private _currentDefinition As ImportPaymentDefinition
    Private _currentImportFile As String

    ''' <summary>
    ''' Shows the four working folders as clickable links, each with a tooltip, before the
    ''' definitions are read.
    ''' </summary>
    Private Sub frmZahlungsImportPre_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        lblDefaultDirectory.Text = My.Application.DefaultFolder
        ToolTip1.SetToolTip(lblDefaultDirectory, $"Pfad im Explorer öffnen:{vbCrLf} " & My.Application.DefaultFolder)
        lblDirDefinitions.Text = My.Application.ImportDefinitionsFolder
        ToolTip1.SetToolTip(lblDirDefinitions, $"Pfad im Explorer öffnen:{vbCrLf} " & My.Application.ImportDefinitionsFolder)
        lblDirProgress.Text = My.Application.ImportProcessFolder
        ToolTip1.SetToolTip(lblDirProgress, $"Pfad im Explorer öffnen:{vbCrLf} " & My.Application.ImportProcessFolder)
        lblDirDone.Text = My.Application.ImportDoneFolder
        ToolTip1.SetToolTip(lblDirDone, $"Pfad im Explorer öffnen:{vbCrLf} " & My.Application.ImportDoneFolder)
        LoadImportDefinitions()
    End Sub

    Public Sub LoadImportDefinitions()
        Dim folderPath As String = My.Application.ImportDefinitionsFolder

        If Not Directory.Exists(folderPath) Then
            MessageBox.Show($"Das Verzeichnis '{folderPath}' existiert nicht.", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Return
        End If

        ' Only files named Zahlungsimport-*.json are treated as definitions; any other file in the
        ' folder is ignored.
        Dim files As String() = Directory.GetFiles(folderPath, "Zahlungsimport-*.json")

        lstDefinitions.Items.Clear()
        ' Both lists are cleared together so that they stay index-aligned across repeated reloads.
        _ListOfDefinitions.Clear()

        For Each filePath As String In files
            Try
                Dim jsonContent As String = File.ReadAllText(filePath)

                ' JSON-String zu einem Import Definition-Objekt deserialisieren
                Dim myObject As ImportPaymentDefinition = JsonConvert.DeserializeObject(Of ImportPaymentDefinition)(jsonContent)

                ' Objekt als Variable weiterverwenden
                _ListOfDefinitions.Add(myObject)

                ' Dateiname ohne Pfad und Erweiterung als Listenelement hinzufügen
                Dim fileName As String = Path.GetFileNameWithoutExtension(filePath)
                lstDefinitions.Items.Add(fileName)
            Catch ex As Exception
                ' A file that cannot be read or parsed is reported and skipped, and the loop
                ' continues with the remaining files.
                MessageBox.Show($"Fehler beim Laden der Datei '{filePath}': {ex.Message}", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Next

        ' Clearing the list drops the selection, so the definition buttons are re-evaluated here.
        CheckEnabled()
    End Sub

    ''' <summary>
    ''' Starts from an empty definition and clears the old export list, because those entries were
    ''' built from the previous definition's export directory.
    ''' </summary>
    Private Sub CreateNewDefinition()
        _currentDefinition = New ImportPaymentDefinition
        lstFoundExports.Items.Clear()
        Dim fo As New dxZahlungsImport
        fo.initialize(_currentDefinition)
        fo.ShowDialog()
        ' Reloads after the modal dialog closes so that a file saved by the dialog appears in the
        ' list.
        LoadImportDefinitions()
    End Sub

    ''' <summary>
    ''' Runs once the form is visible, so the creation dialog for a first definition opens over the
    ''' form rather than before it.
    ''' </summary>
    Private Sub frmZahlungsImportPre_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        CheckEnabled()
        If lstDefinitions.Items.Count = 0 Then
            CreateNewDefinition()
        End If
        Refresh()
        ' Processes pending paint messages so the form is drawn before the folder scans below run.
        My.Application.DoEvents()
        CheckEnabled()

        ' A second reload picks up any definition created in the dialog above, then the export and
        ' the processing and done lists are filled.
        LoadImportDefinitions()
        ReloadExportFiles()
        ReloadProcessAndDoneFiles()
    End Sub

    Private Sub btnDefinitionNeu_Click(sender As Object, e As EventArgs) Handles btnDefinitionNeu.Click
        CreateNewDefinition()
    End Sub

    Private Sub btnDefinitionBearbeiten_Click(sender As Object, e As EventArgs) Handles btnDefinitionBearbeiten.Click
        Dim _fileName As String = ""
        If lstDefinitions.Items.Count > 0 AndAlso lstDefinitions.SelectedIndex >= 0 Then
            ' List entries are file names without extension, so ".json" is appended again to
            ' rebuild the full path in the definitions folder.
            _fileName = Path.Combine(My.Application.ImportDefinitionsFolder, lstDefinitions.SelectedItem.ToString & ".json")
            _currentDefinition = ImportPaymentDefinition.Load(_fileName)
            Dim fo As New dxZahlungsImport
            fo.initialize(_currentDefinition)
            fo.ShowDialog()
            LoadImportDefinitions()
        Else
            MsgBox("Keine Definitionen vorhanden!")
        End If
    End Sub

    ''' <summary>
    ''' Deleting everything needs at least one done file, and deleting a single file also needs a
    ''' selected entry.
    ''' </summary>
    Private Sub CheckEnabledDone()
        btnDeleteAllDone.Enabled = False
        btnDeleteDoneSelected.Enabled = False
        If lstDone.Items.Count > 0 Then
            btnDeleteAllDone.Enabled = True
            If lstDone.SelectedIndex > -1 Then
                btnDeleteDoneSelected.Enabled = True
            End If
        End If
    End Sub
    ''' <summary>
    ''' Enabling is based only on list counts and selection indices, not on whether the files still
    ''' exist on disk.
    ''' </summary>
    Private Sub CheckEnabled()
        If lstDefinitions.Items.Count > 0 AndAlso lstDefinitions.SelectedIndex >= 0 Then
            btnDefinitionBearbeiten.Enabled = True
            btnDefinitionLoeschen.Enabled = True
            btnExportReload.Enabled = True
        Else
            btnDefinitionBearbeiten.Enabled = False
            btnDefinitionLoeschen.Enabled = False
            btnExportReload.Enabled = False
        End If
        If lstFoundExports.Items.Count > 0 AndAlso lstFoundExports.SelectedIndex >= 0 Then
            btnPrepareImport.Enabled = True
        Else
            btnPrepareImport.Enabled = False
        End If
        ' btnPrepareImport ends up enabled exactly when a found export entry is selected and a
        ' path can be built from it.
        If getCurrentFoundExportFilename() <> "" Then
            btnPrepareImport.Enabled = True
        Else
            btnPrepareImport.Enabled = False
        End If
        CheckEnabledDone()
    End Sub

    Private Sub btnDefinitionLoeschen_Click(sender As Object, e As EventArgs) Handles btnDefinitionLoeschen.Click
        ' This relies on a selected definition, which CheckEnabled guarantees by disabling this
        ' button when nothing is selected.
        Dim _fileName As String = Path.Combine(My.Application.ImportDefinitionsFolder, lstDefinitions.SelectedItem.ToString & ".json")
        If MsgBox($"Sind Sie sicher, dass Sie die Definitionsdatei {vbCrLf}{vbCrLf}{_fileName}{vbCrLf}{vbCrLf}löschen wollen?", vbYesNo) = MsgBoxResult.Yes Then
            Try
                Kill(_fileName)
            Catch ex As Exception
                Messaging.ShowErrBox($"Fehler beim Löschen der Import-Definitionsdatei {_fileName}!", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        End If
        ' The list is reloaded whether or not the user confirmed or the delete succeeded, so it
        ' always reflects the folder.
        LoadImportDefinitions()
        CheckEnabled()

        Refresh()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub
    ''' <summary>
    ''' Returns the full path of the selected definition file, or an empty string when the list is
    ''' empty or nothing is selected.
    ''' </summary>
    Private Function getCurrentDefintionFilename() As String
        If lstDefinitions.Items.Count > 0 Then
            If lstDefinitions.SelectedIndex >= 0 Then
                Return Path.Combine(My.Application.ImportDefinitionsFolder, lstDefinitions.SelectedItem.ToString & ".json")
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Returns the full path of the selected export file inside the current definition's export
    ''' directory, or an empty string when nothing is selected.
    ''' </summary>
    Private Function getCurrentFoundExportFilename() As String
        If lstFoundExports.Items.Count > 0 Then
            If lstFoundExports.SelectedIndex >= 0 Then
                ' Entries have the form "dd.MM.yyyy - name": the 10-character date plus " - "
                ' makes 13 characters, so Mid$ from position 13 yields " name", and Trim removes
                ' the leading space.
                Dim filename As String = Mid$(lstFoundExports.SelectedItem.ToString, 13).Trim
                Return Path.Combine(_currentDefinition.ExportDirectory, filename)
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Processing entries hold bare file names, so the full path is rebuilt from the processing
    ''' folder.
    ''' </summary>
    Private Function getCurrentProcessingFilename() As String
        If lstProcessing.Items.Count > 0 Then
            If lstProcessing.SelectedIndex >= 0 Then
                Dim filename As String = lstProcessing.SelectedItem.ToString.Trim
                Return Path.Combine(My.Application.ImportProcessFolder, filename)
            End If
        End If
        Return ""
    End Function
    ''' <summary>
    ''' Returns the trimmed text of the selected entry of any list box, or an empty string when
    ''' there is no selection.
    ''' </summary>
    Private Function getCurrentListBoxText(lstBox As ListBox) As String
        If lstBox.Items.Count > 0 Then
            If lstBox.SelectedIndex >= 0 Then
                Return lstBox.SelectedItem.ToString.Trim
            End If
        End If
        Return ""
    End Function

    ''' <summary>
    ''' Loading the selected definition here is what sets _currentDefinition for the export list and
    ''' for import preparation.
    ''' </summary>
    Private Sub lstDefinitions_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstDefinitions.SelectedIndexChanged
        CheckEnabled()

        ' Datei-Pfad definieren
        Dim filePath As String = getCurrentDefintionFilename()
        If filePath <> "" AndAlso File.Exists(filePath) Then

            ' JSON-String zu einem Import Definition-Objekt deserialisieren
            Try
                ' If loading throws, no definition stays current and the export list is emptied.
                _currentDefinition = ImportPaymentDefinition.Load(filePath)
                lblExportFolder.Text = _currentDefinition.ExportDirectory
                ToolTip1.SetToolTip(lblExportFolder, $"Pfad im Explorer öffnen:{vbCrLf} " & _currentDefinition.ExportDirectory)
                lblFileSpec.Text = _currentDefinition.FileSpec
                ' The export list is refreshed only when the definition's export directory exists;
                ' otherwise the old entries stay and reloading is disabled.
                If Directory.Exists(_currentDefinition.ExportDirectory) Then
                    btnExportReload.Enabled = True
                    ReloadExportFiles()
                Else
                    btnExportReload.Enabled = False
                End If
            Catch ex As Exception
                _currentDefinition = Nothing
                lstFoundExports.Items.Clear()
                CheckEnabled()
                btnExportReload.Enabled = False
                MessageBox.Show($"Fehler beim Laden der Datei '{filePath}': {ex.Message}", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try

        Else
            btnExportReload.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' One handler serves all folder links by reading the path from the clicked label's own text,
    ''' and a folder that does not exist is silently ignored.
    ''' </summary>
    Private Sub lblDirDone_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblDirDefinitions.LinkClicked, lblDirDone.LinkClicked, lblDirProgress.LinkClicked, lblDefaultDirectory.LinkClicked, lblExportFolder.LinkClicked
        Dim path As String = CType(sender, LinkLabel).Text
        If Directory.Exists(path) Then
            Toolbox.Tools.OpenExplorerInFolder(path)
        End If
    End Sub

    Private Sub btnPrepareImport_Click(sender As Object, e As EventArgs) Handles btnPrepareImport.Click
        Dim filepath = getCurrentFoundExportFilename()
        If filepath <> "" AndAlso File.Exists(filepath) Then
            Try
                ' The checkbox value decides whether FetchImport should move the export file; the
                ' definition provides the rules for reading it.
                ImportPaymentController.FetchImport(filepath, _currentDefinition, chkMoveImportFile.Checked)
            Catch ex As Exception
                Messaging.ShowErrBox("Beim Vorbereiten des Imports ist ein Fehler aufgetreten", ex, MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' On failure the lists are left unchanged, because there is no new staged file to
                ' show.
                Exit Sub
            End Try
            ReloadProcessAndDoneFiles()
        Else
            MsgBox($"Datei >{filepath}< nicht gefunden")
        End If
    End Sub

    Private Sub lstFoundExports_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstFoundExports.SelectedIndexChanged
        CheckEnabled()
    End Sub

    ''' <summary>
    ''' Rebuilds the export list from the files ImportPaymentController finds for the current
    ''' definition, each shown with its last-write date.
    ''' </summary>
    Private Sub ReloadExportFiles()
        getCurrentDefintionFilename()
        ' Without a current definition or an existing export directory, the old entries are kept
        ' and only reloading is disabled.
        If _currentDefinition IsNot Nothing AndAlso Directory.Exists(_currentDefinition.ExportDirectory) Then
            lstFoundExports.Items.Clear()
            Dim files As List(Of String) = ImportPaymentController.GetImportFiles(_currentDefinition)
            For Each file In files
                Dim info As New FileInfo(file)
                lstFoundExports.Items.Add(Format(info.LastWriteTime, "dd.MM.yyyy") & " - " & Path.GetFileName(file))
            Next
            Me.lstFoundExports.Refresh()
        Else
            btnExportReload.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Lists only the .csv files in the processing and done folders, by name alone, which
    ''' getCurrentProcessingFilename later joins to the processing folder again.
    ''' </summary>
    Private Sub ReloadProcessAndDoneFiles()
        Dim filesProcess As String() = Directory.GetFiles(My.Application.ImportProcessFolder, "*.csv")
        Dim filesDone As String() = Directory.GetFiles(My.Application.ImportDoneFolder, "*.csv")
        lstProcessing.Items.Clear()
        lstDone.Items.Clear()
        For Each p In filesProcess
            lstProcessing.Items.Add(Path.GetFileName(p))
        Next
        For Each p In filesDone
            lstDone.Items.Add(Path.GetFileName(p))
        Next
    End Sub
    Private Sub btnExportReload_Click(sender As Object, e As EventArgs) Handles btnExportReload.Click
        ReloadExportFiles()
    End Sub

    Private Sub lblExportFolder_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lblExportFolder.LinkClicked

    End Sub

    Private Sub btnOpenProcessingFile_Click(sender As Object, e As EventArgs) Handles btnOpenProcessingFile.Click
        Dim filePath As String = getCurrentProcessingFilename()
        If filePath <> "" Then
            Dim fileToOpen As String = filePath ' Der Pfad zur Datei, die geöffnet werden soll
            Try
                If File.Exists(fileToOpen) Then
                    ' The prompt warns that matching may take a while and blocks other work on the
                    ' claim statements; only OK starts the locked matching run on this file.
                    If MsgBox($"Das Programm gleicht nun die Daten ab und sucht dabei nach allen relevanten Daten aller Forderungsaufstellungen mit psotiver (offener) Rest-Schuld in allen Datensätzen der Import-Datei (die ebenfalls nur positive Werte enthalten). {vbCrLf} Dies kann eine Weile dauern und blockiert weitere Arbeiten an der Forderungsaufstellung!", vbOKCancel) = vbOK Then
                        ImportPaymentController.StartMatchingProcessWithLock(fileToOpen)
                    End If
                Else
                    ' A missing file is turned into an exception so it takes the same error
                    ' message path as a failure inside the matching process.
                    Throw New FileNotFoundException($"Die Datei '{fileToOpen}' wurde nicht gefunden.")
                End If
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Öffnen der Datei: {ex.Message}", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MsgBox("Sie haben keinen Dateinamen ausgewählt")
        End If
    End Sub
    ''' <summary>
    ''' Unlike CheckEnabled, this checks that the selected file still exists on disk before enabling
    ''' the three processing buttons.
    ''' </summary>
    Private Sub CheckEnabledProcessing()
        Dim filePath As String = getCurrentProcessingFilename()
        Dim isEnabled As Boolean = (filePath <> "" AndAlso File.Exists(filePath))

        btnEditProcessingItem.Enabled = isEnabled
        btnOpenProcessingFile.Enabled = isEnabled
        btnDeleteProcessingItem.Enabled = isEnabled
    End Sub

    Private Sub lstProcessing_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstProcessing.SelectedIndexChanged
        CheckEnabledProcessing()
    End Sub

    Private Sub btnEditProcessingItem_Click(sender As Object, e As EventArgs) Handles btnEditProcessingItem.Click
        Dim filePath As String = getCurrentProcessingFilename()
        If filePath <> "" Then
            Dim fileToOpen As String = filePath ' Der Pfad zur Datei, die geöffnet werden soll
            Try
                If File.Exists(fileToOpen) Then
                    ' Hands the CSV path to Process.Start, so the file opens in an external
                    ' program instead of this form.
                    Process.Start(fileToOpen)
                Else
                    Throw New FileNotFoundException($"Die Datei '{fileToOpen}' wurde nicht gefunden.")
                End If
            Catch ex As Exception
                MessageBox.Show($"Fehler beim Öffnen der Datei: {ex.Message}", "Fehler", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End Try
        Else
            MsgBox("Sie haben keinen Dateinamen ausgewählt")
        End If
    End Sub

    Private Sub btnDeleteAllDone_Click(sender As Object, e As EventArgs) Handles btnDeleteAllDone.Click
        If MsgBox($"Sind Sie sicher, dass sie alle Dateien im Ordner .Done (erledigt) löschen wollen? Es sind {lstDone.Items.Count} Dateien.", vbYesNo) = MsgBoxResult.Yes Then
            MsgBox("Wird später implementiert!")
        End If
    End Sub

    ''' <summary>
    ''' Rescans both folders, for example after files were changed or moved outside this form.
    ''' </summary>
    Private Sub btnReloadProcessing_Click(sender As Object, e As EventArgs) Handles btnReloadProcessing.Click
        ReloadProcessAndDoneFiles()
    End Sub
End Class
