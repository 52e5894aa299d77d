' Filters, selects and opens the rows of the file grid, and brings the cache's background refresh
' back onto the UI thread. Every row action reads one row of _Cache.dtFiles, whether it arrives as
' a DataRow or a DataRowView. DoFilter builds a DataColumn filter expression from the three search
' boxes and the cboFilter choice. It then points dxGridControlFiles.DataSource at either the whole
' table or a sorted DataView over it, records the choice in _CurrentFilter, and calls DoSum last
' so the sums match the rows now shown. SelectAll writes the Selected column directly in the
' shared table, so a filtered view sees the changes at once.
#Region "Imports"
Imports DevExpress.Utils
Imports DevExpress.Data
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

#End Region
Partial Public Class ucPanelNewPremium
    Inherits System.Windows.Forms.UserControl

#Region "consts, members , propertys"

#If False Then ' repeat: SetColumnsVisible is built from UcPanelNewPremium.GridColumns.vb
    Private Sub SetColumnsVisible()
        With Me.dxGridViewFiles
            For Each dxColumn As DevExpress.XtraGrid.Columns.GridColumn In .Columns
                With dxColumn
                    .OptionsColumn.ReadOnly = True
                    .OptionsColumn.AllowEdit = False
                End With
            Next

            Try
                .Columns.Item("Pfad").Visible = False ' sonst können Spalten nicht verkleinert werden!!!
                With .Columns.Item("Selected")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Caption = "X"
                    .Width = 24
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Markieren Sie die gewünschten Forderungsaufstellungen und führen Sie Aktionen mit allen markierten (und sichtbaren) Dateien auf einmal durch!"
                    .OptionsColumn.ReadOnly = False
                    .OptionsColumn.AllowEdit = True
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                ' nur Überschrift anzeigen.
                With .Columns.Item("Spot")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Caption = "!"
                    .Width = 24
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Status der Forderungsaufstellung"
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                ' Tooltip Spot braucht man nicht, ist in der Überschrift enthalten.
                With .Columns.Item("Fullpath")
                    .Visible = False
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                    .Width = 0
                End With
                With .Columns.Item("Aktenzeichen")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Caption = "AZ"
                    .Width = 70
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Sortieren Sie die Tabelle nach Aktenzeichen durch Klicken auf diese Überschrift!"
                End With
                With .Columns.Item("Dateiname")
                    .Width = 180 '  nur den aktuellen Dateinamen komplett anzeigen.
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Caption = "Dateiname"
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Dateiname der gespeicherten Forderungsaufstellung (ohne Pfad und Erweiterung)."
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                    .SummaryItem.DisplayFormat = "Anzahl = {0},  älteste Änderung vom: "
                End With
                With .Columns.Item("SpeicherDatum")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Caption = "zuletzt gespeichert"
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 100
                    .ToolTip = "Wann wurde die Datei zuletzt gespeichert."
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                End With
                With .Columns.Item("Gläubiger")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 140
                    .ToolTip = "Name des Gläubigers."
                End With
                With .Columns.Item("Schuldner")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 140
                    .ToolTip = "Name des Schuldners."
                End With
                With .Columns.Item("Restschuld")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .ToolTip = "Aktuelle Höhe der Restschuld."
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                End With
                With .Columns.Item("Forderungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Forderungen insgesamt"
                End With
                With .Columns.Item("Zahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Forderungen insgesamt"
                End With
                With .Columns.Item("Kosten")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Kosten insgesamt"
                End With
                With .Columns.Item("Zinsen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Zinsen insgesamt (inkl. bereits titulierte Zinsen)"
                End With
                With .Columns.Item("Zahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Zahlungen insgesamt."

                End With
                With .Columns.Item("VorliegendeZahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "vorliegende Zahlungen"
                    .Width = 90
                    .ToolTip = "Aktuell vorliegende Zahlungs-Buchungen aus den regelmäßigen Buchungen. Dies können z.B. vereinbarte Raten sein."

                End With
                With .Columns.Item("VorliegendeForderungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "vorliegende Forderungen"
                    .Width = 90
                    .ToolTip = "Aktuell vorliegende Forderungs-Buchungen aus den regelmäßigen Buchungen. Dies können z.B. neue Mietforderungen sein."

                End With
                With .Columns.Item("ErsteBuchung")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    .SummaryItem.SummaryType = SummaryItemType.Min
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "Erste Buchung"
                    .Width = 80
                    .ToolTip = "Datum der ersten Buchung der Forderungsaufstellung. I.d.R. sollte dies die Fälligkeit der Hauptforderung sein."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                With .Columns.Item("LetzteBuchung")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .DisplayFormat.FormatType = FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    .SummaryItem.SummaryType = SummaryItemType.Max
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "Letzte Buchung"
                    .Width = 80
                    .ToolTip = "Datum der letzten Buchung der Forderungsaufstellung. Sortieren Sie danach durch Klicken auf die Überschrift!"
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                With .Columns.Item("AnzahlBuchungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Far
                    .DisplayFormat.FormatString = "###0"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 32
                    .Caption = " # "
                    .ToolTip = "Anzahl der erfassten Journal-Buchungen."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                With .Columns.Item("AnzahlRBuchungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatString = "###0"
                    .SummaryItem.SummaryType = SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 32
                    .Caption = " RB "
                    .AppearanceHeader.TextOptions.HAlignment = HorzAlignment.Center
                    .ToolTip = "Anzahl der aktuell aktiven regelmäßigen Buchungen."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                With .Columns.Item("GlaeubigerEMail")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = "EMail des Gläubigers."
                    .Visible = False
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                With .Columns.Item("SchuldnerEMail")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = "EMail des Schuldners."
                    .Visible = False
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With
                ' bei Spot nur Überschrift anzeigen.
                With .Columns.Item("SpotToolTip")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = ""
                    .Visible = False
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' Summaries für Gruppen.
                If Not Me._SummariesCreated AndAlso
                    Me.CreateSummaries Then
                    Dim dxGridSummaryItem As New DevExpress.XtraGrid.GridGroupSummaryItem
                    dxGridSummaryItem.FieldName = "Dateiname"
                    dxGridSummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                    dxGridSummaryItem.DisplayFormat = " ({0}) "
                    .GroupSummary.Add(dxGridSummaryItem)
                    dxGridSummaryItem = New DevExpress.XtraGrid.GridGroupSummaryItem
                    dxGridSummaryItem.FieldName = "Restschuld"
                    dxGridSummaryItem.DisplayFormat = "Summe Restschuld = {0:c2}"
                    dxGridSummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .GroupSummary.Add(dxGridSummaryItem)
                    Me._SummariesCreated = True
                End If
            Catch ex As Exception

            End Try

        End With
        Me.dxGridViewFiles.RefreshData()
        My.Application.DoEvents()

    End Sub
#End If

    ''' <summary>
    ''' Opens the focused row's file on double-click. GetFocusedDataRow is Nothing when no data row
    ''' is focused, for example on a group row, and then nothing happens.
    ''' </summary>
    Private Sub dxGridControlFiles_DoubleClick(sender As Object, e As EventArgs) Handles dxGridControlFiles.DoubleClick
        If Me.dxGridViewFiles.GetFocusedDataRow Is Nothing Then Exit Sub
        FileOpen(Me.dxGridViewFiles.GetFocusedDataRow)
    End Sub
    ''' <summary>
    ''' Builds the full file path from the row, and opens the file only if it still exists on disk.
    ''' A row whose file has gone triggers a rescan of the cache list before the user is told.
    ''' </summary>
    Private Sub FileOpen(ByVal DR As DataRow)
        If DR Is Nothing Then Exit Sub
        Dim DateiNameVoll As String = CurrentRowFilename(DR)
        ' An empty or blank path means the row had no usable Pfad/Dateiname, so there is nothing
        ' to open or rescan.
        If IsDBNull(DateiNameVoll) OrElse DateiNameVoll.Trim = "" Then Exit Sub
        If System.IO.File.Exists(DateiNameVoll) Then
            ' Hands the path to the application-level opener in Open mode rather than merge mode.
            My.Application.FaApplication.OpenFile(DateiNameVoll, FaApplication.openMergeEnum.Open)
        Else
            ' The rescan depth comes from My.Settings.FM_MaxSubDirs. Without a cache only the
            ' message is shown.
            If Me._Cache IsNot Nothing Then Me._Cache.RefreshList(My.Settings.FM_MaxSubDirs)
            MsgBox("Datei nicht gefunden!")
        End If
    End Sub

    ''' <summary>
    ''' Returns the focused grid row as a DataRowView, or Nothing. A negative FocusedRowHandle is a
    ''' group or other non-data row, and those must not be treated as file rows.
    ''' </summary>
    Private Function CurrentRow() As System.Data.DataRowView
        ' Both checks are needed: a row object can exist while the handle is negative, and a valid
        ' handle can still give no row object.
        If Me.dxGridViewFiles.GetFocusedRow IsNot Nothing AndAlso Not Me.dxGridViewFiles.FocusedRowHandle < 0 Then
            ' GetFocusedRow returns Object; the conversion to DataRowView holds while the grid is
            ' bound to dtFiles or a DataView over it, as DoFilter arranges.
            Return Me.dxGridViewFiles.GetFocusedRow
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Thin wrapper so the row-to-path rule lives only in GetDateinameFromDRV.
    ''' </summary>
    Private Function CurrentRowFilename(ByVal Row As DataRow) As String
        Return Me.GetDateinameFromDRV(Row)
    End Function

    ''' <summary>
    ''' Overload for a WinForms DataGridViewRow. Its DataBoundItem is taken as a DataRowView, and a
    ''' missing row gives an empty path instead of an exception.
    ''' </summary>
    Private Function CurrentRowFilename(ByVal row As DataGridViewRow) As String
        If row IsNot Nothing Then
            Dim DRV As System.Data.DataRowView = row.DataBoundItem
            Return Me.GetDateinameFromDRV(DRV)
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Combines the Pfad column with Dateiname plus the fixed extension ".367". For example, Pfad
    ''' "D:\FA" and Dateiname "Muster" give "D:\FA\Muster.367". The grid's Dateiname column
    ''' therefore holds the name without path or extension.
    ''' </summary>
    Private Function GetDateinameFromDRV(ByVal DR As DataRow) As String
        ' An empty string is returned when either column item is Nothing, and callers treat that
        ' as "no file".
        If DR("Pfad") IsNot Nothing AndAlso DR("Dateiname") IsNot Nothing Then
            Dim Path As String = IO.Path.Combine(CStr(DR("Pfad")), CStr(DR("Dateiname")) & ".367")
            Return Path
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Same rule as the DataRow overload, reading through the view. Both overloads must be changed
    ''' together if the extension or column names change.
    ''' </summary>
    Private Function GetDateinameFromDRV(ByVal DRV As DataRowView) As String
        If DRV("Pfad") IsNot Nothing AndAlso DRV("Dateiname") IsNot Nothing Then
            Dim Path As String = IO.Path.Combine(CStr(DRV("Pfad")), CStr(DRV("Dateiname")) & ".367")
            Return Path
        Else
            Return ""
        End If
    End Function

    ''' <summary>
    ''' Forwards to the DataRow overload via the underlying Row, so both forms share one conversion
    ''' rule.
    ''' </summary>
    Private Function GetSelectedFromDRV(ByVal DRV As DataRowView) As Boolean
        Return GetSelectedFromDRV(DRV.Row)
    End Function

    ''' <summary>
    ''' Reads the Selected checkbox column as a Boolean and never throws. A value CBool cannot
    ''' convert, such as DBNull, is caught and counts as not selected.
    ''' </summary>
    Private Function GetSelectedFromDRV(ByVal DRV As DataRow) As Boolean
        Try
            If DRV("Selected") IsNot Nothing Then
                Return CBool(DRV("Selected"))
            End If
        Catch ex As Exception

        End Try
        ' Reached when the item is Nothing or the conversion failed, so an unreadable flag means
        ' "not selected".
        Return False
    End Function

    ''' <summary>
    ''' Forwards to the DataRow overload through DRV.Row.
    ''' </summary>
    Private Function GetHasVorliegendeForderungenFromDRV(ByVal DRV As DataRowView) As Boolean
        Return GetHasVorliegendeForderungenFromDRV(DRV.Row)
    End Function

    ''' <summary>
    ''' True when the row has a non-zero VorliegendeForderungen amount. The rule matches the
    ''' "VorliegendeForderungen &lt;&gt; 0" filter in DoFilter, so negative amounts count as present
    ''' too.
    ''' </summary>
    Private Function GetHasVorliegendeForderungenFromDRV(ByVal DRV As DataRow) As Boolean
        Try
            If DRV("VorliegendeForderungen") IsNot Nothing Then
                ' CDec accepts the numeric column value. DBNull or a non-numeric value throws, is
                ' swallowed below, and gives False.
                Return CDec(DRV("VorliegendeForderungen")) <> 0
            End If
        Catch ex As Exception

        End Try
        Return False
    End Function

    ''' <summary>
    ''' Public entry that lets the owner persist the file cache. Any exception from the cache is
    ''' swallowed, so callers never see a failed save.
    ''' </summary>
    Public Sub SaveCache()
        Try
            If Me._Cache IsNot Nothing Then Me._Cache.SaveCache("")
        Catch ex As Exception

        End Try
    End Sub


    ''' <summary>
    ''' Maps the free text of cboFilter to a FilterValueEnum by case-insensitive substring tests,
    ''' not by SelectedIndex. Renaming a combo entry can therefore change which filter it selects.
    ''' </summary>
    Private Function FilterValue() As FilterValueEnum
        ' Select Case True takes the first matching Case, so the order of the tests decides. Text
        ' containing "alle" always means no filter, even if it also contains "markierte".
        Select Case True

            ' Example: "Alle Dateien" gives None and "Nur markierte" gives Markierte. "Offene
            ' Posten" gives RestSchuld, because "offene" is tested before the two "vorliegende"
            ' cases.
            Case cboFilter.Text.Trim.ToLower.Contains("alle")
                Return FilterValueEnum.None
            Case cboFilter.Text.Trim.ToLower.Contains("markierte")
                Return FilterValueEnum.Markierte
            Case cboFilter.Text.Trim.ToLower.Contains("offene")
                Return FilterValueEnum.RestSchuld
            ' Both words must occur. "Vorliegende Zahlungen" gives VorliegendeZahlungen, while
            ' "Vorliegende" alone falls through to None.
            Case (cboFilter.Text.Trim.ToLower.Contains("vorliegende") AndAlso cboFilter.Text.Trim.ToLower.Contains("zahlung"))
                Return FilterValueEnum.VorliegendeZahlungen
            Case (cboFilter.Text.Trim.ToLower.Contains("vorliegende") AndAlso cboFilter.Text.Trim.ToLower.Contains("forderung"))
                Return FilterValueEnum.VorliegendeForderungen
            Case Else
                Return FilterValueEnum.None
        End Select
    End Function

    ''' <summary>
    ''' Makes user text literal inside a DataColumn LIKE pattern enclosed in single quotes. The
    ''' wildcards * and % and the bracket characters are wrapped in brackets, and a quote is doubled
    ''' so it cannot end the string literal.
    ''' </summary>
    Private Shared Function EscapeLikeValue(ByVal value As String) As String
        Dim sb As New System.Text.StringBuilder()
        For Each ch As Char In value
            Select Case ch
                ' Bracketing is the escape form of DataColumn expressions: "50%" becomes "50[%]"
                ' and "a[b" becomes "a[[]b".
                Case "["c, "]"c, "*"c, "%"c
                    sb.Append("[").Append(ch).Append("]")
                ' Example: "O'Neil" becomes "O''Neil", so the expression stays "... Like
                ' '%O''Neil%'".
                Case "'"c
                    sb.Append("''")
                Case Else
                    sb.Append(ch)
            End Select
        Next
        Return sb.ToString()
    End Function

    ''' <summary>
    ''' Rebuilds the grid's row set from scratch on every call. Search-box conditions and the combo
    ''' condition are ANDed, and the result is applied as a DataView over the cache table. Without a
    ''' cache table there is nothing to bind, so the call returns at once.
    ''' </summary>
    Private Sub DoFilter()
        If Me._Cache Is Nothing OrElse
            Me._Cache.dtFiles Is Nothing Then Exit Sub
        ' Bei Filter Markierte keine Änderungen bzgl. 'Alle wählen', 'Alle abwählen', 'Auswahl swap'
        btnSelectAll.Enabled = True
        btnSelectNone.Enabled = True
        btnSelectSwap.Enabled = True
        ' Filter gathers the search-box conditions and FilterBuchungen holds the one condition
        ' chosen in cboFilter. They are combined only after both are known.
        Dim Filter As String = ""
        Dim FilterBuchungen As String = ""
        ' Blank boxes add nothing. The escaped pattern uses the untrimmed text, so leading or
        ' trailing spaces typed in a box become part of the match.
        If Me.txtSearchGläubiger.Text.Trim <> "" Then
            Filter = "Gläubiger Like '%" & EscapeLikeValue(Me.txtSearchGläubiger.Text) & "%'"
        End If
        If Me.txtSearchSchuldner.Text.Trim <> "" Then
            ' " AND " is added only between conditions. Gläubiger "Mül" plus Aktenzeichen "12"
            ' gives "Gläubiger Like '%Mül%' AND Aktenzeichen Like '%12%'".
            If Filter <> "" Then Filter &= " AND "
            Filter &= "Schuldner Like '%" & EscapeLikeValue(Me.txtSearchSchuldner.Text) & "%'"
        End If
        If Me.txtSearchAktenzeichen.Text.Trim <> "" Then
            If Filter <> "" Then Filter &= " AND "
            Filter &= "Aktenzeichen Like '%" & EscapeLikeValue(Me.txtSearchAktenzeichen.Text) & "%'"
        End If

        ' FilterValue is read again here and twice below. All three reads see the same combo text
        ' within this call.
        Select Case FilterValue()
            Case FilterValueEnum.None
                ' Binds the full table at once. If any search box is filled, the DataView below
                ' replaces this binding.
                Me.dxGridControlFiles.DataSource = Me._Cache.dtFiles
                Me._CurrentFilter = FilterValueEnum.None
            Case FilterValueEnum.RestSchuld
                FilterBuchungen = "Restschuld > 0"
            Case FilterValueEnum.Markierte
                ' The Boolean Selected column is a valid expression on its own, keeping only rows
                ' whose checkbox is true.
                FilterBuchungen = "Selected"
            Case FilterValueEnum.VorliegendeZahlungen
                FilterBuchungen = "VorliegendeZahlungen <> 0"
            Case FilterValueEnum.VorliegendeForderungen
                FilterBuchungen = "VorliegendeForderungen <> 0"

        End Select
        Try
            ' Example: Gläubiger "Mül" with "offene" selected gives "Gläubiger Like '%Mül%' AND
            ' Restschuld > 0".
            If Filter <> "" AndAlso FilterBuchungen <> "" Then
                Filter &= " AND " & FilterBuchungen
            ElseIf FilterBuchungen <> "" Then
                Filter = FilterBuchungen
            End If


            If Filter <> "" Then
                ' The view shows current, non-deleted rows of dtFiles sorted by Dateiname
                ' ascending. Edits made through it, such as ticking Selected, go straight into the
                ' shared table.
                Dim dv As New DataView(Me._Cache.dtFiles,
                                       Filter,
                                       "Dateiname asc",
                                       DataViewRowState.CurrentRows)

                Me.dxGridControlFiles.DataSource = dv
                ' _CurrentFilter records the combo choice, even when only search boxes produced
                ' the expression.
                Me._CurrentFilter = Me.FilterValue

                ' Under Markierte the Filter string is never empty, so this is the only place
                ' where the three selection buttons get disabled. The start of the method
                ' re-enables them for every other choice.
                If Me.FilterValue = FilterValueEnum.Markierte Then
                    ' Bei Filter Markierte keine Änderungen bzgl. 'Alle wählen', 'Alle abwählen', 'Auswahl swap'
                    btnSelectAll.Enabled = False
                    btnSelectNone.Enabled = False
                    btnSelectSwap.Enabled = False
                End If
            Else
                Me.dxGridControlFiles.DataSource = Me._Cache.dtFiles
                Me._CurrentFilter = FilterValueEnum.None
            End If


        Catch ex As Exception
            ' An expression the DataView rejects, for example because a column is missing, falls
            ' back to the unfiltered table instead of leaving the grid with an old binding.
            Me.dxGridControlFiles.DataSource = Me._Cache.dtFiles
            Me._CurrentFilter = FilterValueEnum.None
        End Try
        ' DoSum runs after the binding is final, so the sums describe the rows now shown.
        DoSum()
    End Sub

    ''' <summary>
    ''' ShowList re-reads the folder's files (Cache.Create refreshes with ForceLoadFiles) and starts
    ''' the one calculation that shows them. A refresh started before it would keep the cache's
    ''' worker busy until this click returns, and Cache.StartWork would drop ShowList's.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnReload.Click, ListeAktualisierenToolStripMenuItem.Click
        Me.ShowList()
    End Sub

    ''' <summary>
    ''' Re-enables the reload button from any thread. Off the UI thread it calls itself again
    ''' through Invoke, which waits until the UI thread has set Enabled.
    ''' </summary>
    Private Sub SetButtonEnabled()
        ' btnReload.InvokeRequired is true when the caller is not the thread that created the
        ' button, such as the cache's worker thread.
        If btnReload.InvokeRequired Then
            Dim d As New delegateButtonEnable(AddressOf SetButtonEnabled)
            btnReload.Invoke(d)
        Else
            btnReload.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' RefreshedList comes on a pool thread, at times before the cache has pushed its new rows: the
    ''' sums are made on the UI thread, in turn with the DoFilter that shows the new rows, so sums
    ''' of the rows before do not overwrite theirs.
    ''' </summary>
    Private Sub _Cache_RefreshedList(sender As Object, e As EventArgs) Handles _Cache.RefreshedList
        ' The reload button is enabled again once the cache reports that its refresh has finished.
        Me.SetButtonEnabled()
        ' BeginInvoke needs a window handle; before the control's handle exists or after it is
        ' gone, the sum update is skipped instead of throwing.
        If IsHandleCreated Then BeginInvoke(New MethodInvoker(AddressOf DoSum))
    End Sub

#End Region


    ''' <summary>
    ''' Any change of the combo reapplies the whole filter, search boxes included.
    ''' </summary>
    Private Sub cboFilter_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboFilter.SelectedIndexChanged
        Me.DoFilter()
    End Sub

    ''' <summary>
    ''' Sets the Selected column of every row in dtFiles, including rows hidden by the current
    ''' filter. True and False set all rows to that value, and Nothing toggles each row.
    ''' </summary>
    Private Sub SelectAll(ByVal value As Nullable(Of Boolean))
        If Me._Cache IsNot Nothing AndAlso
            Me._Cache.dtFiles IsNot Nothing Then
            For Each DR As DataRow In Me._Cache.dtFiles.Rows
                If DR IsNot Nothing Then
                    If Not value.HasValue Then
                        ' Toggle rule: True becomes False, and both False and DBNull become True.
                        ' IsDBNull is tested first, so CBool is never applied to DBNull.
                        DR.Item("Selected") = IsDBNull(DR.Item("Selected")) OrElse Not CBool(DR.Item("Selected"))
                    Else
                        ' value has a value here, so the stored item is a plain Boolean.
                        DR.Item("Selected") = value
                    End If
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Marks every row of the table, not only the visible ones.
    ''' </summary>
    Private Sub btnSelectAll_Click(sender As Object, e As EventArgs) Handles btnSelectAll.Click
        Me.SelectAll(True)
    End Sub

    ''' <summary>
    ''' Clears the mark on every row of the table.
    ''' </summary>
    Private Sub btnSelectNone_Click(sender As Object, e As EventArgs) Handles btnSelectNone.Click
        Me.SelectAll(False)
    End Sub

    ''' <summary>
    ''' Passing Nothing selects the toggle branch of SelectAll.
    ''' </summary>
    Private Sub btnSelectSwap_Click(sender As Object, e As EventArgs) Handles btnSelectSwap.Click
        Me.SelectAll(Nothing)
    End Sub

    ''' <summary>
    ''' Enables or disables every item of the cmsFM context menu together. No item keeps its own
    ''' state.
    ''' </summary>
    Private Sub EnableContextMenu(ByVal value As Boolean)
        For Each mnu As ToolStripItem In Me.cmsFM.Items
            mnu.Enabled = value
        Next
    End Sub

End Class
