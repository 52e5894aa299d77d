' Adds one recurring posting to every claim statement currently visible in the grid, and declares
' nested helper types for the control. The menu handler collects the visible rows and then loops
' over frmBatchRegularPosting, passing each run's entered data back in. It builds a German
' confirmation from that data and, on Yes, opens each row's .367 file in a new DocServer session
' and calls Actions.AddRegularPosting. It then updates the row's "Selected" mark while
' frmBatchProgress shows progress and allows cancelling. ActionDocumentSaved is attached to
' Actions.DocumentSaved only for the batch run and is detached in both Finally blocks.
Imports GARDALOR.FA367.Toolbox
Imports DevExpress.XtraBars
Imports GARDALOR.FA367.FManager
Imports System.IO

Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository

Imports DevExpress.XtraGrid.Columns

Imports DevExpress.XtraVerticalGrid
Imports GARDALOR.FA367.Toolbox.Validation
Imports GARDALOR.FA367.DocServer

Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl
#Region "Click - Events"


    ''' <summary>
    ''' Nothing is written unless the user confirms with Yes. Answering No reopens the input dialog
    ''' filled with the previous entries, and Cancel or closing the dialog without OK ends the loop.
    ''' </summary>
    Private Sub RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem.Click
        Try
            LogTools.LogMessage("Regelmäßige Buchung auf alle sichtbaren anwenden...", , GlobalConfig.LogLevelEnum.Debug)
            ' This first fetch only guards against an empty grid. The rows actually processed are
            ' fetched again after each confirmed dialog, so filter changes made in between are
            ' respected.
            Dim LstVisibleRows As List(Of DataRow) = GetVisibleRows(False)
            If LstVisibleRows.Count = 0 Then
                MsgBox("Es sind keine Forderungsaufstellungen sichtbar!", vbExclamation, "Keine Aufstellungen")
                Exit Sub
            End If

            ' Show batch-dialog for regular posting - looped until user canceled or finished (like in normal posting)

            Dim KeepRunning As Boolean = True
            ' Starts as Nothing so the first dialog opens with its own defaults. After OK it holds
            ' the entered values and is handed back into the next dialog, which is how a No answer
            ' returns to the input with everything kept.
            Dim BatchPostingData As RegularPostingData = Nothing

            ' looped until user canceled or finished (like in normal posting)
            While KeepRunning
                ' A new dialog instance is created and disposed on each pass of the loop. Only
                ' BatchPostingData carries state between passes.
                Using BatchDialog As New frmBatchRegularPosting(BatchPostingData)
                    With BatchDialog
                        If .ShowDialog() = DialogResult.OK Then
                            ' DirectCast throws if PostingData is not a RegularPostingData. That
                            ' exception is caught by the outer handler, which shows an error and
                            ' ends the whole loop.
                            BatchPostingData = DirectCast(.PostingData, RegularPostingData)
                            With BatchPostingData

                                ' DATA
                                Dim LstDRV = GetVisibleRows(False)
                                ' Count is taken here and used for the confirmation text, the
                                ' progress bar and the final messages, so it includes rows that
                                ' are later skipped.
                                Dim Count As Integer = LstDRV.Count

                                ' TEXT
                                Dim linePostingTyp = .Text
                                ' Replaces the fallback .Text with a readable type name by
                                ' filtering the posting-type table on the enum's integer value.
                                ' For example, a PostingType of 3 gives the filter "BuchungsArt =
                                ' 3", and the first match's BuchungsTyp column is used. Any lookup
                                ' error is swallowed and .Text stays.
                                Try
                                    Dim BuchungsTypStr = String.Format("BuchungsArt = {0}", CType(.PostingType, Integer))
                                    Dim LstX = PostingEnums.PostingTypes(False).Select(BuchungsTypStr)
                                    If LstX.Length > 0 Then
                                        linePostingTyp = LstX(0)("BuchungsTyp").ToString
                                    End If
                                Catch ex As Exception
                                End Try
                                ' A CycleUnits of zero or less is shown as one-time. Otherwise,
                                ' for example, CycleUnits 2 with Cycle = Month gives "alle 2
                                ' Monat(e)". Intervals other than the four listed keep the
                                ' "Monat(e)" default.
                                Dim lineCycle As String = "einmalig"
                                If .CycleUnits > 0 Then
                                    Dim unit = "Monat(e)"
                                    Select Case .Cycle
                                        Case DateInterval.Day
                                            unit = "Tag(e)"
                                        Case DateInterval.WeekOfYear
                                            unit = "Woche(n)"
                                        Case DateInterval.Month
                                            unit = "Monat(e)"
                                        Case DateInterval.Year
                                            unit = "Jahr(e)"
                                    End Select
                                    lineCycle = String.Format("alle {0} {1}", .CycleUnits, unit)
                                End If
                                Dim lineActive As String = If(.Active, "aktiv", "inaktiv")

                                ' MESSAGE-BOX
                                Dim bret As Microsoft.VisualBasic.MsgBoxResult
                                ' DefaultButton2 makes No the default, so pressing Enter goes back
                                ' to the input instead of posting.
                                If .BatchMode = BatchMode.Add Then
                                    bret = MsgBox($"Die regelmäßige Buchung wird zu {Count} Forderungsaufstellung(en) hinzugefügt." _
                                          & vbNewLine & vbNewLine _
                                          & $"Nächste Ausführung: {.Datum.ToString("dd.MM.yyyy")}" _
                                          & vbNewLine & $"Wiederholung: {lineCycle} ({lineActive})" _
                                          & vbNewLine & $"Typ: {linePostingTyp}" _
                                          & vbNewLine & $"Betrag: {.Amount:N2} €" _
                                          & vbNewLine _
                                          & vbNewLine & "Sind Sie sicher?",
                                          MsgBoxStyle.YesNoCancel Or MsgBoxStyle.Exclamation Or MsgBoxStyle.DefaultButton2, "Regelmäßige Buchung hinzufügen")
                                Else ' RemoveMode
                                    MsgBox("Entfernen und Suchen von regelmäßigen Buchungen ist noch nicht implementiert.",
                                               MsgBoxStyle.Information,
                                               "Noch nicht verfügbar")
                                    Exit Sub
                                End If

                                ' Yes runs the batch and ends the loop. No leaves KeepRunning True
                                ' so the While reopens the dialog, and Cancel ends the loop.
                                Select Case bret
                                    Case MsgBoxResult.Yes

                                        ' EXECUTION
                                        With New frmBatchProgress

                                            Try
                                                ' MARKING
                                                If BatchPostingData.ClearMarksBeforeStart Then
                                                    Dim state As Boolean = If(BatchPostingData.MarkingMode = MarkingMode.Unmark, True, False)

                                                    For Each DRV In LstDRV
                                                        If DRV IsNot Nothing Then
                                                            DRV("Selected") = state
                                                        End If
                                                    Next
                                                End If


                                                ' The progress form is shown modeless and owned by
                                                ' this control. DoEvents lets it paint before the
                                                ' long loop starts.
                                                .Initialize(Count, $"Regelmäßige Buchungen werden hinzugefügt...")
                                                .Show(Me)
                                                My.Application.DoEvents()
                                                ' Attached only for the duration of the batch. Every
                                                ' path out of the inner Try detaches it again in the
                                                ' Finally.
                                                AddHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved


                                                ' POSTE ZU ALLE KANDIDATEN
                                                Dim Successfull As Integer = 0
                                                Dim Progress As Integer = 0
                                                ' Progress counts every row, including rows skipped
                                                ' below, so the displayed position can jump forward
                                                ' when files are missing or not .367.
                                                For Each DRV In LstDRV
                                                    Progress += 1
                                                    Dim Pfad = Cache.GetDateinameFromDRV(DRV)


                                                    ' ***  CHECK AND PRE-PROCESS CANDIDATES ***

                                                    If File.Exists(Pfad) Then
                                                        ' The extension check ignores case and surrounding
                                                        ' whitespace. Rows whose file is missing or has
                                                        ' another extension are skipped without a message
                                                        ' and do not count as successful.
                                                        If Pfad.Trim.ToLower.EndsWith(".367") Then
                                                            Try
                                                                ' --- START PROCESSING ---
                                                                .UpdateProgress(Progress, Count, Pfad)
                                                                ' Cancel is only checked before a document is
                                                                ' opened, so the document in progress always
                                                                ' completes. Successfull then holds how many were
                                                                ' posted before the stop.
                                                                If .IsCancelled Then
                                                                    LogTools.LogMessage($"Batch RegularPosting abgebrochen nach {Successfull} von {Count}", , GlobalConfig.LogLevelEnum.Info)
                                                                    Exit For ' Aktion vollständig abbrechen
                                                                End If

                                                                Dim DSDoc As Document = Nothing

                                                                ' *** PROCESS DOCUMENT ***
                                                                Dim dssession As Session = Server.NewSession(False)
                                                                DSDoc = dssession.Open(Pfad, "", False, False)


                                                                Dim PostingDone = False

                                                                ' --- ALLE POSTEN HINZUFÜGEN ---
                                                                Select Case BatchPostingData.BatchMode
                                                                    Case BatchMode.Add
                                                                        ' A document counts as successful as soon as
                                                                        ' AddRegularPosting returns without throwing.
                                                                        Actions.AddRegularPosting(dssession, DSDoc, False, BatchPostingData)
                                                                        Successfull += 1
                                                                        PostingDone = True

                                                                    Case BatchMode.Remove
                                                                    Case BatchMode.Search
                                                                End Select

                                                                ' The mark is changed only for posted documents. A
                                                                ' MarkingMode other than Mark or Unmark leaves
                                                                ' "Selected" untouched.
                                                                If PostingDone Then
                                                                    Select Case BatchPostingData.MarkingMode
                                                                        Case MarkingMode.Mark
                                                                            DRV("Selected") = True
                                                                        Case MarkingMode.Unmark
                                                                            DRV("Selected") = False
                                                                    End Select
                                                                End If
                                                            Catch ex As Exception
                                                                ' A failure is logged per file and the loop
                                                                ' continues with the next row. Failed files are not
                                                                ' counted, which shows in the final count.
                                                                LogTools.LogMessage($"Fehler beim Verarbeiten von {Pfad}: {ex.Message}", , GlobalConfig.LogLevelEnum.Errors)
                                                            End Try
                                                        End If
                                                    End If
                                                Next

                                                ' Check final cancel state
                                                If .IsCancelled Then
                                                    If Successfull > 0 Then
                                                        MsgBox($"Verarbeitung abgebrochen.{vbNewLine}{vbNewLine}" _
                                                                   & $"Die regelmäßige Buchung wurde zu {Successfull} von {Count} Forderungsaufstellung(en) hinzugefügt.",
                                                                   MsgBoxStyle.Information,
                                                                   "Abgebrochen")
                                                    Else
                                                        MsgBox("Verarbeitung abgebrochen. Es wurden keine Änderungen vorgenommen.",
                                                                   MsgBoxStyle.Information,
                                                                   "Abgebrochen")
                                                    End If
                                                Else
                                                    ' Check success
                                                    If Successfull > 0 Then
                                                        MsgBox($"Die regelmäßige Buchung wurde erfolgreich zu {Successfull} Forderungsaufstellung(en) hinzugefügt.",
                                                                   MsgBoxStyle.Information,
                                                                   "Erfolgreich")
                                                        LogTools.LogMessage($"RegularPosting erfolgreich zu {Successfull} Dokumenten hinzugefügt", , GlobalConfig.LogLevelEnum.Info)

                                                    Else
                                                        LogTools.LogMessage($"RegularPosting fehlgeschlagen - keine Dokumente verarbeitet", , GlobalConfig.LogLevelEnum.Warnings)
                                                        MsgBox("Die regelmäßige Buchung konnte nicht hinzugefügt werden.",
                                                                   MsgBoxStyle.Exclamation,
                                                                   "Fehler")
                                                    End If
                                                End If

                                            Finally
                                                ' The progress form is closed, disposed and the save
                                                ' handler detached even if an exception escapes the
                                                ' batch. Afterwards the exception is still
                                                ' propagated to the outer Catch.
                                                .SafeClose()
                                                .Dispose()
                                                RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved

                                            End Try

                                            ' After processing - exit loop (same as in single posting)
                                            KeepRunning = False
                                        End With

                                    Case MsgBoxResult.No
                                        ' Show input dialog again with previous values
                                        LogTools.LogMessage($"RegularPosting: User wählt 'Nein' - zurück zur Eingabe", , GlobalConfig.LogLevelEnum.Debug)
                                    Case MsgBoxResult.Cancel
                                        ' Abort - exit loop (same as in single posting)
                                        LogTools.LogMessage($"RegularPosting abgebrochen vom User", , GlobalConfig.LogLevelEnum.Info)
                                        KeepRunning = False
                                End Select
                            End With
                        Else
                            ' No regular posting - exit loop (same as in single posting)
                            KeepRunning = False
                        End If
                    End With
                End Using
            End While

        Catch ex As Exception
            ' This handler is reached for errors outside the per-document Try, such as the dialog,
            ' the cast or marking rows. Any of these ends the whole loop.
            LogTools.LogMessage($"Exception in RegelmäßigeBuchungHinzufügenentfernenZuvonAllenSichtbarenToolStripMenuItem_Click: {ex.Message}", , GlobalConfig.LogLevelEnum.Errors)
            MsgBox($"Fehler beim Hinzufügen der regelmäßigen Buchung: {ex.Message}", MsgBoxStyle.Critical, "Fehler")
        Finally
            ' Repeats the removal for paths that leave before or around the inner Finally.
            ' Removing a handler that is not attached has no effect in VB, so detaching twice does
            ' nothing further.
            RemoveHandler Actions.DocumentSaved, AddressOf ActionDocumentSaved
        End Try
    End Sub

#End Region
    ''' <summary>
    ''' Holds the layout values of one grid column. Fixed uses the DevExpress column pinning style,
    ''' so a column's name, width, order, visibility and pinning can be kept together.
    ''' </summary>
    Public Class ColumnInfo
        Public Property Name As String
        Public Property Width As Integer
        Public Property VisibleIndex As Integer
        Public Property Visible As Boolean
        Public Property Fixed As FixedStyle
    End Class

    ''' <summary>
    ''' The explicit values make Gläubiger 0 and Schuldner 1 when the enum is stored or compared as
    ''' an integer.
    ''' </summary>
    Private Enum EmpfaengerEnum As Integer
        Gläubiger = 0
        Schuldner = 1
    End Enum

    ''' <summary>
    ''' Each member has a fixed integer value from 0 (None) to 15, so converting between the enum
    ''' and its integer stays stable if members are reordered in source.
    ''' </summary>
    Private Enum FilterValueEnum As Integer
        None = 0
        Markierte = 1
        NichtMarkierte = 2
        RestSchuld = 3
        VorliegendeZahlungen = 4
        VorliegendeForderungen = 5
        LetzteBuchungÄlterAls1Jahr = 6
        LetzteBuchungJuengerAls2Monate = 7
        ZahlungseingängeSeitletztemMonat = 8
        ZahlungseingängeImletztenMonat = 9
        ZahlungseingängeInDiesemMonat = 10
        ZahlungseingängeÜberhaupt = 11
        OhneJeglicheZahlungseingänge = 12
        OhneZahlungseingängeSeitLetztemMonat = 13
        OhneZahlungseingängeImletztenMonat = 14
        OhneZahlungseingängeInDiesemMonat = 15
    End Enum

    ''' <summary>
    ''' ByRef lets a method called through this delegate replace the caller's DataRowView reference,
    ''' not just change the row.
    ''' </summary>
    Private Delegate Sub ListActionDelegate(ByRef DRV367 As DataRowView)
    ''' <summary>
    ''' Public, unlike the other delegates here, so code outside this control can declare callbacks
    ''' of this parameterless shape.
    ''' </summary>
    Public Delegate Sub RefreshDGVCallback()
    Private Delegate Sub SetAutoCompletionDelegate(Box As TextBox, Value As String)
    ''' <summary>
    ''' The value is passed as a Double. Any text formatting for the TextBox is left to the target
    ''' method.
    ''' </summary>
    Private Delegate Sub TextboxValueDelegate(Box As TextBox, Value As Double)
    Private Delegate Sub btnEnableDelegate(btn As Control, Value As Boolean)
    Private Delegate Sub delegateButtonEnable()

End Class
