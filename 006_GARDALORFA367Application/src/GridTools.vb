' Sets up the columns of a DevExpress grid view that lists documents. It hides key and bookkeeping
' columns, shows a fixed set of document columns with German captions, fixed widths and edit
' flags, and hides the rest. It works on the columns the view already has, so it must run after
' those columns exist.
Imports System.Linq
Imports DevExpress
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports System.ComponentModel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.Utils


Public Class GridTools

    ''' <summary>
    ''' Each column is handled by the first rule it matches. With ShowSelected set to False the
    ''' checkbox rule is skipped, so a "selected" field falls through to the later rules and
    ''' normally ends hidden.
    ''' </summary>
    Public Shared Sub SetColumnsDocLinks(ByVal GridView As GridView, Optional ShowSelected As Boolean = True)
        With GridView
            For Each columnE As GridColumn In .Columns
                With columnE
                    ' Select Case True runs only the first case that is true, so order matters:
                    ' the two hiding rules override any later match.
                    Select Case True
                        ' Upper-casing the field name catches "id" in any letter case anywhere in
                        ' it. For example, "DokumentId" becomes "DOKUMENTID" and is hidden even if
                        ' a later rule would match it.
                        Case columnE.FieldName.ToUpper.Contains("ID") : columnE.Visible = False
                        Case columnE.Name.ToLower.Contains("created") : columnE.Visible = False

                        ' A narrow editable checkbox column captioned X. Only this column and the
                        ' print column below allow editing.
                        Case (ShowSelected And columnE.FieldName.ToLower.Contains("selected"))
                            columnE.OptionsColumn.ReadOnly = False
                            columnE.OptionsColumn.AllowEdit = True
                            columnE.Caption = "X"
                            columnE.Visible = True
                            columnE.Width = 20

                        Case (columnE.FieldName.ToLower.Contains("druckenmitpdf"))
                                columnE.OptionsColumn.ReadOnly = False
                                columnE.OptionsColumn.AllowEdit = True
                                columnE.Caption = "Drucken"
                                columnE.Visible = True
                                columnE.Width = 40

                        Case (columnE.FieldName.ToLower.Contains("typ"))
                                columnE.OptionsColumn.ReadOnly = True
                                columnE.OptionsColumn.AllowEdit = False
                                columnE.Caption = "Typ"
                                columnE.Visible = True
                                columnE.Width = 100

                        Case (columnE.FieldName.ToLower.Contains("wiedervorlage"))
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False
                            ' The custom format shows day, month and four-digit year separated by
                            ' dots, then 24-hour hours and minutes.
                            columnE.DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"
                            columnE.DisplayFormat.FormatType = FormatType.Custom
                            columnE.Caption = "WVL"
                            columnE.Visible = True
                            columnE.Width = 170

                        Case (columnE.FieldName.ToLower.Contains("dateiname"))
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False
                            columnE.Caption = "Dateiname"
                            columnE.Visible = True
                            columnE.Width = 400

                        ' From here on the rules test the column's Name rather than its FieldName,
                        ' so they depend on how the columns were named.
                        Case columnE.Name.ToLower.Contains("beschreibung")
                            columnE.Caption = "Beschreibung"
                            columnE.Visible = True
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False
                            columnE.Width = 200

                        Case columnE.Name.ToLower.Contains("filesizetext")
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False
                            columnE.AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                            columnE.Caption = "Größe"
                            columnE.Visible = True
                            columnE.Width = 120

                        Case columnE.Name.ToLower.Contains("filedatetime")
                            columnE.Caption = "Zuletzt Gespeichert"
                            columnE.Visible = True
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False
                            columnE.Width = 120

                        ' Any column no rule matched is hidden and read-only, so a new data field
                        ' stays invisible until a rule is added for it.
                        Case Else
                            columnE.Visible = False
                            columnE.OptionsColumn.ReadOnly = True
                            columnE.OptionsColumn.AllowEdit = False

                    End Select
                End With
            Next
        End With
    End Sub
End Class
