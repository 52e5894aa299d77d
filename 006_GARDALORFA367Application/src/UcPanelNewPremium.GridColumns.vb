Imports System.ComponentModel
Imports DevExpress.XtraBars
Imports GARDALOR.FA367.Toolbox.LogTools
Imports GARDALOR.FA367.Toolbox.GlobalConfig

Partial Public Class UcPanelNewPremium
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Applies captions, formats, widths, tooltips, visibility and print flags to the columns of
    ''' dxGridViewFiles, and adds the group summaries once. Column settings are overwritten on every
    ''' call, and the settings that drive visibility are read again each time. With DoRefresh False,
    ''' the data refresh and message processing at the end are skipped.
    ''' </summary>
    Friend Sub SetColumnsVisible(Optional DoRefresh As Boolean = True)
        ' The first of three Debug-level log entries in this method. The span from here to
        ' "SetColumnsVisible-Before-Refresh" covers only the column and group summary setup. The
        ' grid refresh and message processing come after that entry.
        LogMessage("SetColumnsVisible-Started",, LogLevelEnum.Debug)

        'Für die Namensgebung der (neuen) Spalten:
        Dim dtMonatAktuell As DateTime = DateTime.Now
        ' Both captions come from the single reading of DateTime.Now above, so they always name
        ' consecutive months, even when the call runs across midnight at a month end. Only month
        ' and year are used, so the day clamping of AddMonths has no effect: the 31st of March
        ' yields the last day of February. In January the year steps back as well, giving December
        ' of the previous year.
        Dim dtMonatLetzter As DateTime = dtMonatAktuell.AddMonths(-1)

        ' The culture is fixed to de-DE, so the month name is German whatever the user's culture
        ' is, e.g. "Dezember" followed by the four-digit year. The numeric columns, by contrast,
        ' follow the current culture.
        Dim MonatAktuellDisplayname As String = dtMonatAktuell.ToString("MMMM yyyy", New System.Globalization.CultureInfo("de-DE"))
        ' Both captions are formatted with their own new de-DE CultureInfo on each call. The
        ' result is a German month name, a space and the four-digit year. These two strings feed
        ' the captions and tooltips of ZahlungenLetzterMonat and ZahlungenAktuellerMonat further
        ' down and are used nowhere else in this method.
        Dim MonatLetzterDisplayname As String = dtMonatLetzter.ToString("MMMM yyyy", New System.Globalization.CultureInfo("de-DE"))

        ' All columns are locked first and only "Selected" is unlocked further down. This loop has
        ' to stay before that block, otherwise it would lock the checkbox column again.
        With dxGridViewFiles
            'Vorher alle Zellen auf Schreibschutz setzen:
            For Each tmpGridColumn As DevExpress.XtraGrid.Columns.GridColumn In .Columns
                ' ReadOnly True keeps a cell value from being changed. It is set for every column
                ' in the collection at this moment, including hidden ones and any the code below
                ' never names.
                tmpGridColumn.OptionsColumn.ReadOnly = True
                ' AllowEdit False stops the in-place editor from opening, so a click on a locked
                ' cell only focuses it. Setting both flags locks a column fully, and Selected
                ' undoes both of them together further down.
                tmpGridColumn.OptionsColumn.AllowEdit = False
            Next
            ' Every exception in this block is swallowed without a message. A column name that is
            ' not in the collection fails at its With line. Every column after it, and the group
            ' summaries, then stay unconfigured for this call.
            Try

                ' Pfad stays in the data source and is read from the DataRow as before. Only its
                ' display in the grid is suppressed, and it is hidden again on every call.
                .Columns.Item("Pfad").Visible = False
                ' LinkedDocuments is hidden the same way. The visible "Links" column further down
                ' is a separate field with its own settings.
                .Columns.Item("LinkedDocuments").Visible = False

                ' Fixed to the left with the other narrow marker columns, so it stays in view
                ' while scrolling horizontally. Printable False keeps the checkboxes out of
                ' printouts.
                With .Columns.Item("Selected")
                    ' Header and cell are both centred, so the one-character caption sits right
                    ' above the checkbox in the 24-pixel column.
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' A single character fits the width of 24 set on the next line. The longer
                    ' explanation is only in the tooltip.
                    .Caption = "X"
                    .Width = 24
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    ' The tooltip is user-facing text. It tells the user that batch actions act on
                    ' rows that are both marked and visible.
                    .ToolTip = "Markieren Sie die gewünschten Forderungsaufstellungen und führen Sie Aktionen mit allen markierten (und sichtbaren) Dateien auf einmal durch!"
                    ' This is the only editable column. These two lines work only because they run
                    ' after the locking loop above.
                    .OptionsColumn.ReadOnly = False
                    .OptionsColumn.AllowEdit = True
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' Spot gets the same narrow, centred, left-fixed layout as Selected. It is not
                ' unlocked afterwards, so it keeps ReadOnly True and AllowEdit False from the loop
                ' above and its cells cannot be edited.
                With .Columns.Item("Spot")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' Another one-character caption to fit the 24-pixel width. The tooltip on the
                    ' next lines carries its meaning.
                    .Caption = "!"
                    .Width = 24
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Status der Forderungsaufstellung"
                    ' Of the first four left-fixed columns (Selected, Spot, Links, WVL), only WVL
                    ' is set printable. The other three are excluded from printouts on every call.
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' Links is the third narrow marker column. It is centred, fixed left, locked and
                ' unprinted like Spot.
                With .Columns.Item("Links")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Caption = "Docs"
                    .Width = 24
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Verlinkte Dokumente"
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' The WVL header is left-aligned while its date cells are centred. In the marker
                ' columns before it, header and cells are both centred.
                With .Columns.Item("WVL")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    ' With FormatType DateTime the format string is applied to the cell value as a
                    ' date. The result is a two-digit day, a two-digit month and a four-digit
                    ' year. The dots in "dd.MM.yyyy" are literal characters, so they appear
                    ' whatever the user's culture is.
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    ' Min puts the earliest resubmission date among the filtered rows into the
                    ' footer under this column.
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                    ' Built from the cell format, this gives "{0:dd.MM.yyyy}". The Min summary
                    ' shows the earliest date in the column.
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"

                    ' Fixed left like the marker columns, so the resubmission date stays in view
                    ' while the amount columns scroll horizontally.
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .Caption = "Wieder- Vorlage"
                    ' 80 pixels is the width of every "dd.MM.yyyy" column in this method: WVL,
                    ' ErsteBuchung, LetzteBuchung and LetzteZahlung.
                    .Width = 80
                    .ToolTip = "Wiedervorlage-Datum. Zurzeit können Sie durch das Erstellen eines Dokuments (Mahnschreiben), welches eine Textmarke nach dem Muster WVL_<ziffern>, das WVL-Datum relativ zum Aktuellen Tag setzen, z.B. durch WVL_14 auf heute in 14 Tagen."
                    ' Printable is set True explicitly. WVL therefore appears on printouts, while
                    ' Selected, Spot and Links beside it are excluded.
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.True
                End With

                ' Fullpath is hidden and excluded from printing on every call, in the same way as
                ' Pfad above.
                With .Columns.Item("Fullpath")
                    .Visible = False
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                    .Width = 0
                    If .Visible Then .Width = 200
                End With

                ' The case number gets centred header and cells and the short caption "AZ".
                With .Columns.Item("Aktenzeichen")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center

                    .Caption = "AZ"
                    .Width = 70
                    ' Fixed left, so AZ stays in view together with the file name during
                    ' horizontal scrolling.
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Sortieren Sie die Tabelle nach Aktenzeichen durch Klicken auf diese Überschrift!"
                End With

                ' At 180 pixels, Dateiname is the widest of the columns fixed left in this method.
                With .Columns.Item("Dateiname")
                    .Width = 180
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Caption = "Dateiname"
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                    .ToolTip = "Dateiname der gespeicherten Forderungsaufstellung (ohne Pfad und Erweiterung)."

                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Count
                    ' Count counts the rows, e.g. "Anzahl = 12,  älteste Änderung vom: ". The text
                    ' ends with a label only; the date itself is shown solely by the Min summary
                    ' of SpeicherDatum.
                    .SummaryItem.DisplayFormat = "Anzahl = {0},  älteste Änderung vom: "

                End With

                ' SpeicherDatum gets the caption "zuletzt gespeichert" and left-aligned cells.
                With .Columns.Item("SpeicherDatum")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Caption = "zuletzt gespeichert"
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime 'Formatieren! Nur so funktioniert die Kalendersuche!
                    ' Day, month and year, then hours and minutes on a 24-hour clock. Seconds are
                    ' not shown here, unlike in FileLastWriteTime and Updated further down.
                    .DisplayFormat.FormatString = "dd.MM.yyyy HH:mm"

                    ' Min gives the oldest save time, which is the value the label in the
                    ' Dateiname footer refers to.
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                    ' The footer format is built from the cell format and reads "{0:dd.MM.yyyy
                    ' HH:mm}", so the oldest save time in the footer looks like the cells above
                    ' it.
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"

                    .Width = 100
                    .ToolTip = "Wann wurde die Datei zuletzt gespeichert."
                    ' With this column, the block fixed left on every call is 24 + 24 + 24 + 80 +
                    ' 70 + 180 + 100 = 502 pixels wide. InSachen and Objekt add to it when their
                    ' settings show them. The scrollable columns share whatever width remains.
                    .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                End With

                ' No caption is set for Gläubiger, so its header keeps the caption the column
                ' already has. Only alignment, width and tooltip are set.
                With .Columns.Item("Gläubiger")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 140
                    .ToolTip = "Name des Gläubigers."
                End With

                ' Schuldner mirrors Gläubiger: width 140, left-aligned, caption left as it is.
                With .Columns.Item("Schuldner")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 140
                    .ToolTip = "Name des Schuldners."
                End With

                ' Restschuld sets no caption, width or Printable. Those keep whatever values the
                ' column already has.
                With .Columns.Item("Restschuld")
                    ' Right alignment, together with the fixed two decimals, lines up the decimal
                    ' separators of all amounts in the column.
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    ' In this custom format, "," and "." stand for the current culture's group and
                    ' decimal separators. For example, 1234.5 shows as "1.234,50" under de-DE and
                    ' "1,234.50" under en-US.
                    .DisplayFormat.FormatString = "#,##0.00"
                    .ToolTip = "Aktuelle Höhe der Restschuld."
                    ' The grid computes this footer total over the rows that pass the current
                    ' filter, so filtering the list changes the sum shown.
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    ' The footer format is built from the cell format, giving "{0:#,##0.00}", so
                    ' footer and cells always match. Changing the DisplayFormat line changes the
                    ' footer with it.
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                End With

                ' Forderungen follows the Restschuld pattern: right-aligned, "#,##0.00" in the
                ' cells and the same format in the footer sum.
                With .Columns.Item("Forderungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    ' For example, a total of 98765.4 shows as "98.765,40" in the footer under
                    ' de-DE, the same as a cell with that value would.
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Forderungen insgesamt"
                End With

                ' Zahlungen follows the same amount pattern, again without caption or width.
                With .Columns.Item("Zahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Zahlungen insgesamt."
                End With

                With .Columns.Item("ZahlungenLetzterMonat")
                    ' Caption and tooltip are rebuilt on every call. A call after a month change
                    ' renames the column; until then the header keeps the month of the last call.
                    .Caption = $"Zahlungen {MonatLetzterDisplayname}"
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    ' The tooltip uses the same month text as the caption, so both change together
                    ' when a call happens after a month change.
                    .ToolTip = $"Höhe der Zahlungen insgesamt im {MonatLetzterDisplayname}"
                End With

                ' The caption names the month of the single DateTime.Now reading above. The values
                ' in this column come from the data source and are not recalculated by this
                ' method.
                With .Columns.Item("ZahlungenAktuellerMonat")
                    .Caption = $"Zahlungen {MonatAktuellDisplayname}"
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = $"Höhe der Zahlungen insgesamt im {MonatAktuellDisplayname}"
                End With

                ' Kosten follows the same amount pattern: right-aligned, two decimals, footer sum.
                With .Columns.Item("Kosten")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Kosten insgesamt"
                End With

                ' Zinsen follows the same amount pattern. Only the tooltip differs.
                With .Columns.Item("Zinsen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .ToolTip = "Höhe der Zinsen insgesamt (inkl. bereits titulierte Zinsen)"
                End With

                ' Unlike the plain amount columns above, this one also sets a lower-case caption
                ' and a width of 90.
                With .Columns.Item("VorliegendeZahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "vorliegende Zahlungen"
                    .Width = 90
                    .ToolTip = "Aktuell vorliegende Zahlungs-Buchungen aus den regelmäßigen Buchungen. Dies können z.B. vereinbarte Raten sein."
                End With

                ' VorliegendeForderungen mirrors VorliegendeZahlungen: same format, same footer
                ' sum, same width of 90.
                With .Columns.Item("VorliegendeForderungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0.00"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "vorliegende Forderungen"
                    .Width = 90
                    .ToolTip = "Aktuell vorliegende Forderungs-Buchungen aus den regelmäßigen Buchungen. Dies können z.B. neue Mietforderungen sein."
                End With

                ' ErsteBuchung has centred date cells in the same "dd.MM.yyyy" format as WVL.
                With .Columns.Item("ErsteBuchung")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    ' Min shows the earliest first booking among the filtered rows in the footer.
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "Erste Buchung"
                    .Width = 80
                    .ToolTip = "Datum der ersten Buchung der Forderungsaufstellung. I.d.R. sollte dies die Fälligkeit der Hauptforderung sein."
                    ' Booking dates and counters are left out of printouts. The amount columns do
                    ' not set Printable and follow the view's default.
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' LetzteBuchung uses Max instead of Min, so its footer shows the most recent last
                ' booking among the filtered rows.
                With .Columns.Item("LetzteBuchung")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Max
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "Letzte Buchung"
                    .Width = 80
                    .ToolTip = "Datum der letzten Buchung der Forderungsaufstellung. Sortieren Sie danach durch Klicken auf die Überschrift!"
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' LetzteZahlung also uses Max, so the footer holds the most recent payment date
                ' across the filtered rows.
                With .Columns.Item("LetzteZahlung")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    .DisplayFormat.FormatString = "dd.MM.yyyy"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Max
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Caption = "Letzte Zahlung"
                    .Width = 80
                    .ToolTip = "Datum der letzten Zahlung der Forderungsaufstellung. Sortieren Sie danach durch Klicken auf die Überschrift! Sie können auch Filtern"
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With


                ' Header and cells are both right-aligned. The caption " # ", padded with spaces,
                ' therefore sits above the numbers in the 32-pixel column.
                With .Columns.Item("AnzahlBuchungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    ' There is no group separator here, so a total of 12345 shows as "12345".
                    .DisplayFormat.FormatString = "###0"
                    ' The footer adds up the booking counts of all filtered rows. Its format is
                    ' built from the cell format and reads "{0:###0}".
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 32
                    .Caption = " # "
                    .ToolTip = "Anzahl der erfassten Journal-Buchungen."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' AnzahlZahlungen uses the same count layout as AnzahlBuchungen, with the caption
                ' "Z" and width 32.
                With .Columns.Item("AnzahlZahlungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatString = "###0"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 32
                    .Caption = "Z"
                    .ToolTip = "Anzahl der erfassten Zahlungen."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' The header is centred while the cells are right-aligned. At 40 pixels the column
                ' is a little wider than the two count columns before it.
                With .Columns.Item("AnzahlRBuchungen")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatString = "###0"
                    .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                    .Width = 40
                    .Caption = "RB"
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .ToolTip = "Anzahl der aktuell aktiven regelmäßigen Buchungen."
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' The two e-mail columns are hidden, zero-width and unprinted on every call. Their
                ' values stay in the data source.
                With .Columns.Item("GlaeubigerEMail")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = "EMail des Gläubigers."
                    .Visible = False 'Niemals zeigen
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                With .Columns.Item("SchuldnerEMail")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = "EMail des Schuldners."
                    .Visible = False 'Niemals zeigen
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' SpotToolTip gets an empty tooltip and is hidden, zero-width and unprinted like
                ' the e-mail columns.
                With .Columns.Item("SpotToolTip")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = ""
                    .Visible = False 'Niemals zeigen
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' LinksToolTip is handled exactly like SpotToolTip.
                With .Columns.Item("LinksToolTip")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .Width = 0
                    .ToolTip = ""
                    .Visible = False 'Niemals zeigen
                    .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                End With

                ' FileSize shows right-aligned whole numbers with group separators. For example,
                ' 1234567 shows as "1.234.567" under de-DE and "1,234,567" under en-US.
                With .Columns.Item("FileSize")
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                    .DisplayFormat.FormatString = "#,##0"
                    ' The caption is set before the branch, so it applies whether the setting
                    ' shows the column or hides it.
                    .Caption = "Datei-Grösse (Bytes)"

                    ' The setting decides both visibility and whether the footer gets a sum. It is
                    ' read on every call, so a changed setting takes effect the next time this
                    ' method runs.
                    If My.Settings.FM_Show_FileSize Then
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        ' This is the same pattern as the cell format, but written out literally.
                        ' Keep the two in step when changing either.
                        .SummaryItem.DisplayFormat = "{0:#,##0}"
                        .ToolTip = "Datei-Grösse in Bytes"
                        .Visible = True
                        .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.True
                    Else
                        .Width = 0
                        .ToolTip = String.Empty
                        .Visible = False 'Niemals zeigen
                        .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                    End If
                End With

                ' FileLastWriteTime has a left-aligned header, centred cells and the caption
                ' "Speicherdatum Datei".
                With .Columns.Item("FileLastWriteTime")
                    .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                    .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                    .Caption = "Speicherdatum Datei"
                    .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                    ' Unlike SpeicherDatum, this format includes seconds, as hours, minutes and
                    ' seconds on a 24-hour clock.
                    .DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                    ' The width of 120 is set only when the column is shown; hidden, it gets width
                    ' 0.
                    If My.Settings.FM_Show_FileLastWriteTime Then
                        ' Min gives the oldest file write time among the filtered rows.
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Min
                        ' The footer format is built from the cell format and reads "{0:dd.MM.yyyy
                        ' HH:mm:ss}".
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .ToolTip = "Letztes Speicherdatum der Datei aktuell gelesen..."
                        .Visible = True
                        .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.True
                        .Width = 120
                    Else
                        .Width = 0
                        .ToolTip = String.Empty
                        .Visible = False 'Niemals zeigen
                        .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.False
                    End If

                End With

                ' The columns from here on have their own Try. A missing one only stops the rest
                ' of this inner block, and the group summaries below are still created. Columns
                ' listed after the failing one in this block are skipped.
                Try

                    ' The text columns in this block share a left-aligned header and centred
                    ' cells.
                    With .Columns.Item("SchuldnerKontoinhaber")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Kontoinhaber des Kontos, von dem die Zahlungen eingehen."
                        ' These columns are set to hidden on every call. A column the user has
                        ' shown in between is therefore hidden again the next time this method
                        ' runs.
                        .Visible = False
                        .Caption = "Kontoinhaber (Schuldner)"
                    End With

                    ' SchuldnerIBAN is hidden like the account holder column and sets no caption.
                    With .Columns.Item("SchuldnerIBAN")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "IBAN des Schuldners."
                        .Visible = False
                    End With

                    ' SchuldnerVorname, and SchuldnerName below it, are hidden the same way with
                    ' only alignment and tooltip set.
                    With .Columns.Item("SchuldnerVorname")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Vorname des Schuldners."
                        .Visible = False
                    End With

                    With .Columns.Item("SchuldnerName")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Nachname des Schuldners."
                        .Visible = False
                    End With

                    ' Vertragsnummer is fixed left but hidden. The Fixed setting stays on the
                    ' column, so it joins the left block once it is shown.
                    With .Columns.Item("Vertragsnummer")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                        .ToolTip = "Vertragsnummer der Akte/Forderungsaufstellung."
                        .Visible = False
                    End With


                    ' InSachen is fixed left as well. When FM_Show_InSachen is on, it widens the
                    ' fixed block beyond the 502 pixels counted above.
                    With .Columns.Item("InSachen")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                        .ToolTip = "In Sachen (Kurzrubrum) der Akte / Forderungsaufstellung."
                        ' Visibility is read from the settings on every call, unlike the columns
                        ' above, which are always hidden.
                        .Visible = My.Settings.FM_Show_InSachen
                    End With

                    ' Mieternummer is shown or hidden by FM_Show_Mieternummer. It is not fixed, so
                    ' it scrolls with the other columns.
                    With .Columns.Item("Mieternummer")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Mieternummer des Schuldners."
                        .Visible = My.Settings.FM_Show_Mieternummer
                    End With

                    ' Debitor is controlled the same way, by FM_Show_Debitor, and is not fixed
                    ' either.
                    With .Columns.Item("Debitor")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Debitoren-Nummer des Schuldners."
                        .Visible = My.Settings.FM_Show_Debitor
                    End With


                    ' Objekt is fixed left, and FM_Show_Objekt decides on every call whether it is
                    ' shown.
                    With .Columns.Item("Objekt")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .Fixed = DevExpress.XtraGrid.Columns.FixedStyle.Left
                        .ToolTip = "Name des Objekts, z.B. Adresse einer Immobilie oder Bezeichnung eines Immobilienprojekts."
                        .Visible = My.Settings.FM_Show_Objekt
                    End With

                    ' ObjektSuche is hidden on every call. No setting read in this method shows
                    ' it.
                    With .Columns.Item("ObjektSuche")
                        .AppearanceHeader.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .ToolTip = "Suchbegriffe für die Objekt-Identifikation"
                        .Visible = False
                    End With

                    ' RestHF sets no Visible value and keeps whatever visibility it already has.
                    ' The Rest columns after it are hidden on every call.
                    With .Columns.Item("RestHF")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        .DisplayFormat.FormatString = "#,##0.00"
                        ' The footer sum here and the RestHF group sum added further down both
                        ' show two decimals.
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .ToolTip = "Aktueller Rest der HF."
                    End With

                    ' Hidden on every call, yet its footer sum is still set up, so the total is
                    ' ready when the column is shown.
                    With .Columns.Item("RestVzKosten")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        .DisplayFormat.FormatString = "#,##0.00"
                        .ToolTip = "Aktueller Rest der verzinslichen Kosten."
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .Visible = False
                    End With

                    ' RestHfZinsen follows the same hidden amount pattern as RestVzKosten.
                    With .Columns.Item("RestHfZinsen")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        .DisplayFormat.FormatString = "#,##0.00"
                        .ToolTip = "Aktueller Rest der HF-Zinsen."
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .Visible = False
                    End With

                    ' RestKosten follows the same hidden amount pattern.
                    With .Columns.Item("RestKosten")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        .DisplayFormat.FormatString = "#,##0.00"
                        .ToolTip = "Aktueller Rest der Kosten (unverzinst)."
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .Visible = False
                    End With

                    ' RestKostenZinsen follows the same hidden amount pattern.
                    With .Columns.Item("RestKostenZinsen")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Far
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.Numeric
                        .DisplayFormat.FormatString = "#,##0.00"
                        .ToolTip = "Aktueller Rest der Kosten-Zinsen."
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .Visible = False
                    End With

                    ' Updated shows date and time with seconds. Max in the footer gives the most
                    ' recent update among the filtered rows.
                    With .Columns.Item("Updated")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
                        .DisplayFormat.FormatType = DevExpress.Utils.FormatType.DateTime
                        .DisplayFormat.FormatString = "dd.MM.yyyy HH:mm:ss"
                        .SummaryItem.SummaryType = DevExpress.Data.SummaryItemType.Max
                        .SummaryItem.DisplayFormat = "{0:" & .DisplayFormat.FormatString & "}"
                        .Caption = "Aktualisierung"
                        .Width = 110
                        .ToolTip = "Datum/Uhrzeit der letzten Berechnung oder des letzten Eintrags der Forderungsaufstellung im Cache. Sortieren Sie danach durch Klicken auf die Überschrift! Sie können auch Filtern"
                        ' Printable is True, but the column is hidden on every call two lines
                        ' below.
                        .OptionsColumn.Printable = DevExpress.Utils.DefaultBoolean.True
                        .Visible = False
                    End With

                    ' ErrorMessage is left-aligned and 200 pixels wide, and FM_Show_ErrorMessage
                    ' decides its visibility on each call.
                    With .Columns.Item("ErrorMessage")
                        .AppearanceCell.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
                        .ToolTip = "Aktuelle Fehlermeldung"
                        .Width = 200
                        .Visible = My.Settings.FM_Show_ErrorMessage
                    End With

                Catch ex As Exception

                End Try

                ' Group summaries are added to the view only once per control. Every later call
                ' skips this block, so GroupSummary never gets two items for the same field. The
                ' flag is set only after the last Add. An exception that reaches the outer Catch
                ' leaves it False, and the next call then adds the already added items a second
                ' time.
                If (Not _SummariesCreated) AndAlso CreateSummaries Then
                    'este Spalte, normale Summen-Anzeige ist nicht genug!
                    Dim GroupSummary1 As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    ' No footer column is given, so this count appears in the group row itself,
                    ' e.g. " (Anzahl = 7) " after the group value.
                    GroupSummary1.FieldName = "Dateiname"
                    ' Count gives the number of rows in each group.
                    GroupSummary1.SummaryType = DevExpress.Data.SummaryItemType.Count
                    ' The spaces on both sides keep the count apart from the group value and from
                    ' other text in the group row.
                    GroupSummary1.DisplayFormat = " (Anzahl = {0}) "
                    dxGridViewFiles.GroupSummary.Add(GroupSummary1)

                    ' This is the group sum of Restschuld. Unlike the Rest sums after it, it has
                    ' no Try of its own.
                    Dim GroupSummaryRestschuld As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    GroupSummaryRestschuld.FieldName = "Restschuld"
                    ' "N2" uses the current culture's separators with two decimals, so the group
                    ' footer reads like the "#,##0.00" cells, e.g. 1234.5 gives "1.234,50" under
                    ' de-DE.
                    GroupSummaryRestschuld.DisplayFormat = "{0:N2}"
                    ' For example, a group with Restschuld values 100.25 and 50.50 shows "150,75"
                    ' under de-DE.
                    GroupSummaryRestschuld.SummaryType = DevExpress.Data.SummaryItemType.Sum
                    ' Binding the item to the column puts the sum in the group footer under that
                    ' column instead of in the group row. This lookup has no Try of its own. If it
                    ' throws, the outer Catch ends the summary setup with the flag still False.
                    GroupSummaryRestschuld.ShowInGroupColumnFooter = .Columns.Item("Restschuld")
                    ' The footer column is given both as an object and by name. The name is the
                    ' same string as FieldName.
                    GroupSummaryRestschuld.ShowInGroupColumnFooterName = "Restschuld"
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryRestschuld)

                    ' Each of these summaries has its own Try. A failing column lookup only drops
                    ' that one item, and the items after it are still added.
                    Try
                        ' This is the group sum of RestHF, built and added inside its own Try.
                        Dim GroupSummaryRestHF As New DevExpress.XtraGrid.GridGroupSummaryItem()
                        GroupSummaryRestHF.FieldName = "RestHF"
                        GroupSummaryRestHF.DisplayFormat = "{0:N2}"
                        GroupSummaryRestHF.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        ' If "RestHF" is not in the collection, this lookup throws before the Add,
                        ' so no RestHF group sum is added at all.
                        GroupSummaryRestHF.ShowInGroupColumnFooter = .Columns.Item("RestHF")
                        GroupSummaryRestHF.ShowInGroupColumnFooterName = "RestHF"
                        dxGridViewFiles.GroupSummary.Add(GroupSummaryRestHF)
                    Catch ex As Exception

                    End Try

                    ' RestHfZinsen follows the same guarded pattern as RestHF.
                    Try
                        Dim GroupSummaryRestHfZinsen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                        GroupSummaryRestHfZinsen.FieldName = "RestHfZinsen"
                        GroupSummaryRestHfZinsen.DisplayFormat = "{0:N2}"
                        GroupSummaryRestHfZinsen.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        GroupSummaryRestHfZinsen.ShowInGroupColumnFooter = .Columns.Item("RestHfZinsen")
                        GroupSummaryRestHfZinsen.ShowInGroupColumnFooterName = "RestHfZinsen"
                        dxGridViewFiles.GroupSummary.Add(GroupSummaryRestHfZinsen)
                    Catch ex As Exception
                    End Try

                    ' RestKosten follows the same guarded pattern.
                    Try
                        Dim GroupSummaryRestKosten As New DevExpress.XtraGrid.GridGroupSummaryItem()
                        GroupSummaryRestKosten.FieldName = "RestKosten"
                        GroupSummaryRestKosten.DisplayFormat = "{0:N2}"
                        GroupSummaryRestKosten.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        GroupSummaryRestKosten.ShowInGroupColumnFooter = .Columns.Item("RestKosten")
                        GroupSummaryRestKosten.ShowInGroupColumnFooterName = "RestKosten"
                        dxGridViewFiles.GroupSummary.Add(GroupSummaryRestKosten)
                    Catch ex As Exception

                    End Try


                    ' RestVzKosten follows the same guarded pattern.
                    Try
                        Dim GroupSummaryRestVzKosten As New DevExpress.XtraGrid.GridGroupSummaryItem()
                        GroupSummaryRestVzKosten.FieldName = "RestVzKosten"
                        GroupSummaryRestVzKosten.DisplayFormat = "{0:N2}"
                        GroupSummaryRestVzKosten.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        GroupSummaryRestVzKosten.ShowInGroupColumnFooter = .Columns.Item("RestVzKosten")
                        GroupSummaryRestVzKosten.ShowInGroupColumnFooterName = "RestVzKosten"
                        dxGridViewFiles.GroupSummary.Add(GroupSummaryRestVzKosten)
                    Catch ex As Exception

                    End Try

                    ' RestKostenZinsen follows the same guarded pattern. It is the last of the
                    ' fully guarded group sums.
                    Try
                        Dim GroupSummaryRestKostenZinsen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                        GroupSummaryRestKostenZinsen.FieldName = "RestKostenZinsen"
                        GroupSummaryRestKostenZinsen.DisplayFormat = "{0:N2}"
                        GroupSummaryRestKostenZinsen.SummaryType = DevExpress.Data.SummaryItemType.Sum
                        GroupSummaryRestKostenZinsen.ShowInGroupColumnFooter = .Columns.Item("RestKostenZinsen")
                        GroupSummaryRestKostenZinsen.ShowInGroupColumnFooterName = "RestKostenZinsen"
                        dxGridViewFiles.GroupSummary.Add(GroupSummaryRestKostenZinsen)
                    Catch ex As Exception
                    End Try

                    ' From here on the items are built in a With block and only the column lookup
                    ' is guarded. Each of these items is therefore added even when its column
                    ' cannot be found.
                    Dim GroupSummaryZahlungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryZahlungen
                        .FieldName = "Zahlungen"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        ' Only the column lookup is guarded. If it fails, the item is still added
                        ' with its footer name, but it has no column to show under.
                        Try
                            ' Inside this With the default object is the summary item. The grid's
                            ' columns therefore have to be named through dxGridViewFiles rather
                            ' than with a leading dot.
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("Zahlungen")
                        Catch ex As Exception
                        End Try
                        ' The name is set outside the Try, so it is kept even when the column
                        ' lookup above has failed.
                        .ShowInGroupColumnFooterName = "Zahlungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryZahlungen)

                    ' The VorliegendeZahlungen group sum follows the same pattern as Zahlungen.
                    Dim GroupSummaryVorliegendeZahlungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryVorliegendeZahlungen
                        .FieldName = "VorliegendeZahlungen"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("VorliegendeZahlungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "VorliegendeZahlungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryVorliegendeZahlungen)

                    ' The Forderungen group sum follows the same pattern.
                    Dim GroupSummaryForderungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryForderungen
                        .FieldName = "Forderungen"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("Forderungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "Forderungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryForderungen)

                    ' The VorliegendeForderungen group sum follows the same pattern.
                    Dim GroupSummaryVorliegendeForderungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryVorliegendeForderungen
                        .FieldName = "VorliegendeForderungen"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("VorliegendeForderungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "VorliegendeForderungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryVorliegendeForderungen)

                    ' The Kosten group sum follows the same pattern.
                    Dim GroupSummaryKosten As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryKosten
                        .FieldName = "Kosten"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("Kosten")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "Kosten"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryKosten)


                    ' The Zinsen group sum follows the same pattern.
                    Dim GroupSummaryZinsen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryZinsen
                        .FieldName = "Zinsen"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("Zinsen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "Zinsen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryZinsen)

                    ' The current-month group sum sits under the column whose caption names the
                    ' month of this call. The sum itself uses N2 like the other amounts.
                    Dim GroupSummaryZahlungenAktuellerMonat As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryZahlungenAktuellerMonat
                        .FieldName = "ZahlungenAktuellerMonat"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("ZahlungenAktuellerMonat")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "ZahlungenAktuellerMonat"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryZahlungenAktuellerMonat)

                    ' The group sum under the column captioned with the previous month.
                    Dim GroupSummaryZahlungenLetzterMonat As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryZahlungenLetzterMonat
                        .FieldName = "ZahlungenLetzterMonat"
                        .DisplayFormat = "{0:N2}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("ZahlungenLetzterMonat")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "ZahlungenLetzterMonat"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryZahlungenLetzterMonat)

                    ' The group sum of the booking counts. It is a Sum, not a Count, so it adds
                    ' the counts of the rows in each group.
                    Dim GroupSummaryAnzahlBuchungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryAnzahlBuchungen
                        .FieldName = "AnzahlBuchungen"
                        ' Whole numbers without a group separator, the same as in the cells, e.g.
                        ' 12345 gives "12345".
                        .DisplayFormat = "{0:###0}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("AnzahlBuchungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "AnzahlBuchungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryAnzahlBuchungen)

                    ' AnzahlRBuchungen is summed per group with the same whole-number format.
                    Dim GroupSummaryAnzahlRBuchungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryAnzahlRBuchungen
                        .FieldName = "AnzahlRBuchungen"
                        .DisplayFormat = "{0:###0}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("AnzahlRBuchungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "AnzahlRBuchungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryAnzahlRBuchungen)

                    ' AnzahlZahlungen is summed per group with the same whole-number format.
                    Dim GroupSummaryAnzahlZahlungen As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryAnzahlZahlungen
                        .FieldName = "AnzahlZahlungen"
                        .DisplayFormat = "{0:###0}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Sum
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("AnzahlZahlungen")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "AnzahlZahlungen"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryAnzahlZahlungen)

                    ' Per group, Min gives the earliest first booking among the group's rows.
                    Dim GroupSummaryErsteBuchung As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryErsteBuchung
                        .FieldName = "ErsteBuchung"
                        ' The date format matches the cells of these columns.
                        .DisplayFormat = "{0:dd.MM.yyyy}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Min
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("ErsteBuchung")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "ErsteBuchung"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryErsteBuchung)

                    ' Per group, Max gives the latest last booking.
                    Dim GroupSummaryLetzteBuchung As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryLetzteBuchung
                        .FieldName = "LetzteBuchung"
                        .DisplayFormat = "{0:dd.MM.yyyy}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Max
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("LetzteBuchung")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "LetzteBuchung"
                    End With
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryLetzteBuchung)

                    ' Per group, Max gives the latest payment date.
                    Dim GroupSummaryLetzteZahlung As New DevExpress.XtraGrid.GridGroupSummaryItem()
                    With GroupSummaryLetzteZahlung
                        .FieldName = "LetzteZahlung"
                        .DisplayFormat = "{0:dd.MM.yyyy}"
                        .SummaryType = DevExpress.Data.SummaryItemType.Max
                        Try
                            .ShowInGroupColumnFooter = dxGridViewFiles.Columns.Item("LetzteZahlung")
                        Catch ex As Exception
                        End Try
                        .ShowInGroupColumnFooterName = "LetzteZahlung"
                    End With
                    ' This is the last Add of the set. Only after it does the flag below mark the
                    ' summaries as created.
                    dxGridViewFiles.GroupSummary.Add(GroupSummaryLetzteZahlung)
                    ' Set last, after every item is in the view, so the guard above only skips a
                    ' complete set.
                    _SummariesCreated = True
                End If

            Catch ex As Exception
            End Try

        End With
        ' The log lines before and after the refresh bracket its duration at Debug3 level.
        LogMessage("SetColumnsVisible-Before-Refresh",, LogLevelEnum.Debug)

        ' With DoRefresh False, the new formats, captions and visibility stay on the columns and
        ' appear at the grid's next refresh. No window messages are processed here.
        If DoRefresh Then
            'Wichtig! Sonst hat man z.B. beim Umschalten des Scroll-Styles (durch Ändern der Einstellung) einen 'sinnvollen' Sortier-Status!: 
            dxGridViewFiles.RefreshData()
            ' DoEvents processes the pending window messages, so the grid repaints before this
            ' method returns. Other event handlers of the form can run during this call, including
            ' ones that call back into this control.
            My.Application.DoEvents()
        End If
        ' This entry is written in both cases. With DoRefresh False, it follows the
        ' "Before-Refresh" entry directly.
        LogMessage("SetColumnsVisible-After-Refresh",, LogLevelEnum.Debug)


    End Sub


End Class
