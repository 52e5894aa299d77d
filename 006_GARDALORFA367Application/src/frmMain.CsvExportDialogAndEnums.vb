' Builds a modal CSV export options dialog nested in the main form, and declares a delegate and
' several enums for that form. The dialog's constructor first looks up the Windows application
' associated with .csv files. It then lays out editable delimiter and quote combo boxes, an
' open-after-export checkbox, a label naming the found application, and OK/Cancel buttons. The OK
' handler validates the entered values and keeps the dialog open on bad input. Delimiter,
' QuoteCharacter and OpenAfterExport expose the final choices once the dialog has closed.
Imports System.ComponentModel
Imports System.IO
Imports GARDALOR.FA367.Framework
Imports GARDALOR.FA367.Framework.DataAccess
Imports GARDALOR.FA367.Framework.KeyGenerator
Imports GARDALOR.Recht.API
Imports GARDALOR.Recht.API.DataAccess
Imports GARDALOR.Recht.Gebuehren
Imports GARDALOR.Recht.Gebuehren.Interface
Imports System.Text

Partial Public Class frmMain
    Inherits Form

    Partial Private Class CsvExportOptionsDialog
        Inherits Form

        Private Const CsvExtension As String = ".csv"

        ''' <summary>
        ''' Named values passed to the Windows shell AssocQueryString call to choose which
        ''' association string is returned, either the executable path or the friendly application
        ''' name.
        ''' </summary>
        Private Enum AssocStr
            Executable = 2
            FriendlyAppName = 4
        End Enum

        Private ReadOnly _delimiterComboBox As ComboBox
        Private ReadOnly _quoteComboBox As ComboBox
        Private ReadOnly _openAfterExportCheckBox As CheckBox

        Friend Sub New()
            Me.Text = "CSV Export"
            Me.FormBorderStyle = FormBorderStyle.FixedDialog
            Me.StartPosition = FormStartPosition.CenterParent
            Me.MinimizeBox = False
            Me.MaximizeBox = False
            Me.ShowInTaskbar = False
            Me.ClientSize = New Size(380, 170)
            Me.BackColor = Color.FromArgb(213, 253, 214)

            ' Queried once, before any control is built, because both the checkbox state and the
            ' info label text depend on whether a name was found.
            Dim defaultApplication = GetAssociatedApplication(CsvExtension)

            Dim optionsTableLayout = New TableLayoutPanel()
            optionsTableLayout.Dock = DockStyle.Fill
            optionsTableLayout.ColumnCount = 2
            optionsTableLayout.RowCount = 5
            optionsTableLayout.Padding = New Padding(12)
            optionsTableLayout.BackColor = Me.BackColor
            ' Column 0 is fixed at 125 pixels for the labels, and column 1 takes the remaining
            ' width. In the rows below, the last row's 100 percent gives the button panel whatever
            ' height the four fixed rows leave.
            optionsTableLayout.ColumnStyles.Add(New ColumnStyle(SizeType.Absolute, 125.0F))
            optionsTableLayout.ColumnStyles.Add(New ColumnStyle(SizeType.Percent, 100.0F))
            optionsTableLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
            optionsTableLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
            optionsTableLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 30.0F))
            optionsTableLayout.RowStyles.Add(New RowStyle(SizeType.Absolute, 28.0F))
            optionsTableLayout.RowStyles.Add(New RowStyle(SizeType.Percent, 100.0F))

            Dim delimiterLabel = New Label()
            delimiterLabel.AutoSize = True
            delimiterLabel.Anchor = AnchorStyles.Left
            delimiterLabel.Text = "Trennzeichen:"

            _delimiterComboBox = New ComboBox()
            _delimiterComboBox.Anchor = AnchorStyles.Left
            ' DropDown style lets the user type a delimiter that is not in the list, which is why
            ' GetComboBoxValue also reads the raw text.
            _delimiterComboBox.DropDownStyle = ComboBoxStyle.DropDown
            _delimiterComboBox.Width = 185
            _delimiterComboBox.Items.Add(New CsvOption("Semikolon (;)", ";"))
            _delimiterComboBox.Items.Add(New CsvOption("Komma (,)", ","))
            _delimiterComboBox.Items.Add(New CsvOption("Tabulator", vbTab))
            _delimiterComboBox.Items.Add(New CsvOption("Pipe (|)", "|"))
            _delimiterComboBox.SelectedIndex = 0

            Dim quoteLabel = New Label()
            quoteLabel.AutoSize = True
            quoteLabel.Anchor = AnchorStyles.Left
            quoteLabel.Text = "Textbegrenzung:"

            _quoteComboBox = New ComboBox()
            _quoteComboBox.Anchor = AnchorStyles.Left
            _quoteComboBox.DropDownStyle = ComboBoxStyle.DropDown
            _quoteComboBox.Width = 185
            _quoteComboBox.Items.Add(New CsvOption("Doppelte Anführungszeichen ("")", """"))
            _quoteComboBox.Items.Add(New CsvOption("Einfache Anführungszeichen (')", "'"))
            _quoteComboBox.Items.Add(New CsvOption("Keine Textbegrenzung", ""))
            _quoteComboBox.SelectedIndex = 0

            _openAfterExportCheckBox = New CheckBox()
            _openAfterExportCheckBox.AutoSize = True
            _openAfterExportCheckBox.Anchor = AnchorStyles.Left
            _openAfterExportCheckBox.Text = "Datei mit Standardapplikation öffnen"
            ' The checkbox is checked and enabled only when an associated application name was
            ' found, so the user cannot request opening a file that has no known handler.
            _openAfterExportCheckBox.Checked = CBool(Not defaultApplication = "")
            _openAfterExportCheckBox.Enabled = CBool(Not defaultApplication = "")
            _openAfterExportCheckBox.BackColor = Me.BackColor

            Dim defaultApplicationInfoLabel = New Label()
            defaultApplicationInfoLabel.AutoSize = True
            defaultApplicationInfoLabel.Anchor = AnchorStyles.Left
            defaultApplicationInfoLabel.Margin = New Padding(24, 3, 3, 3)
            defaultApplicationInfoLabel.BackColor = Me.BackColor
            If defaultApplication = "" Then
                defaultApplicationInfoLabel.Text = "Standardapplikation für CSV: nicht gefunden"
            Else
                defaultApplicationInfoLabel.Text = "Standardapplikation für CSV: " & defaultApplication
            End If

            Dim buttonPanel = New FlowLayoutPanel()
            ' Right-to-left flow puts the first added control, OK, at the far right, with
            ' Abbrechen to its left.
            buttonPanel.FlowDirection = FlowDirection.RightToLeft
            buttonPanel.Dock = DockStyle.Fill
            buttonPanel.BackColor = Me.BackColor

            Dim okButton = New Button()
            okButton.Text = "OK"
            okButton.DialogResult = DialogResult.OK
            okButton.Width = 90
            ' OK already carries DialogResult.OK, so the form would close on click. This handler
            ' runs during that click and can reset the result to keep the dialog open.
            AddHandler okButton.Click, AddressOf OkButton_Click

            Dim cancelDialogButton = New Button()
            cancelDialogButton.Text = "Abbrechen"
            cancelDialogButton.DialogResult = DialogResult.Cancel
            cancelDialogButton.Width = 90

            buttonPanel.Controls.Add(okButton)
            buttonPanel.Controls.Add(cancelDialogButton)

            optionsTableLayout.Controls.Add(delimiterLabel, 0, 0)
            optionsTableLayout.Controls.Add(_delimiterComboBox, 1, 0)
            optionsTableLayout.Controls.Add(quoteLabel, 0, 1)
            optionsTableLayout.Controls.Add(_quoteComboBox, 1, 1)
            optionsTableLayout.Controls.Add(_openAfterExportCheckBox, 0, 2)
            optionsTableLayout.SetColumnSpan(_openAfterExportCheckBox, 2)
            optionsTableLayout.Controls.Add(defaultApplicationInfoLabel, 0, 3)
            optionsTableLayout.SetColumnSpan(defaultApplicationInfoLabel, 2)
            optionsTableLayout.Controls.Add(buttonPanel, 0, 4)
            optionsTableLayout.SetColumnSpan(buttonPanel, 2)

            Me.Controls.Add(optionsTableLayout)

            ' Enter triggers the OK button, so its validation also runs for keyboard confirmation.
            ' Escape maps to the cancel button.
            Me.AcceptButton = okButton
            Me.CancelButton = cancelDialogButton
        End Sub

        Private Sub OkButton_Click(sender As Object, e As EventArgs)
            ' An empty delimiter, for example one the user cleared by typing, is rejected. Setting
            ' DialogResult to None cancels the close that the OK button's own DialogResult would
            ' cause.
            If Delimiter = "" Then
                MessageBox.Show(Me, "Bitte geben Sie ein Trennzeichen an.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = DialogResult.None
                Return
            End If

            ' An empty quote means no text quoting, so there is nothing to clash with. Otherwise a
            ' delimiter of ";" with a typed quote of ";" is rejected.
            If Not QuoteCharacter = "" AndAlso Delimiter = QuoteCharacter Then
                MessageBox.Show(Me, "Trennzeichen und Textbegrenzung müssen unterschiedlich sein.", Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
                Me.DialogResult = DialogResult.None
                Return
            End If
        End Sub

        Friend ReadOnly Property Delimiter As String
            Get
                Return GetComboBoxValue(_delimiterComboBox)
            End Get
        End Property

        Friend ReadOnly Property QuoteCharacter As String
            Get
                Return GetComboBoxValue(_quoteComboBox)
            End Get
        End Property

        Friend ReadOnly Property OpenAfterExport As Boolean
            Get
                Return _openAfterExportCheckBox.Checked
            End Get
        End Property

        ''' <summary>
        ''' Returns the option value when the visible text still matches the selected item's display
        ''' text, and the typed text otherwise. For example, choosing "Komma (,)" yields ",", while
        ''' typing "#" yields "#". The text check is needed because typing into the box can leave a
        ''' stale SelectedItem.
        ''' </summary>
        Private Shared Function GetComboBoxValue(sourceComboBox As ComboBox) As String
            Dim selectedOption = TryCast(sourceComboBox.SelectedItem, CsvOption)

            If Not selectedOption Is Nothing AndAlso sourceComboBox.Text = selectedOption.ToString() Then
                Return selectedOption.Value
            End If

            Return sourceComboBox.Text
        End Function

        ''' <summary>
        ''' Tries three sources in order and returns the first non-empty one: the executable's
        ''' version description, the shell's friendly name, then the executable file name. For
        ''' example, for an executable path ending in app.exe with neither of the first two
        ''' available, it returns "app". An empty result means no association was found.
        ''' </summary>
        Private Shared Function GetAssociatedApplication(extension As String) As String
            Dim applicationName = AssocQueryStringValue(AssocStr.FriendlyAppName, extension)
            Dim executable = AssocQueryStringValue(AssocStr.Executable, extension)

            Dim executableDescription = GetExecutableDescription(executable)
            If Not executableDescription = "" Then
                Return executableDescription
            End If

            If Not applicationName = "" Then
                Return applicationName
            End If

            If Not executable = "" Then
                Return IO.Path.GetFileNameWithoutExtension(executable)
            End If

            Return ""
        End Function

        Private Shared Function GetExecutableDescription(executable As String) As String
            ' A missing path or a file that does not exist yields an empty string, so the caller
            ' falls back to the next source.
            If executable = "" OrElse Not IO.File.Exists(executable) Then
                Return ""
            End If

            Try
                Dim versionInfo = FileVersionInfo.GetVersionInfo(executable)

                ' FileDescription is preferred over ProductName. Both are trimmed, and
                ' whitespace-only values count as absent.
                If Not versionInfo.FileDescription Is Nothing AndAlso Not versionInfo.FileDescription.Trim() = "" Then
                    Return versionInfo.FileDescription.Trim()
                End If

                If Not versionInfo.ProductName Is Nothing AndAlso Not versionInfo.ProductName.Trim() = "" Then
                    Return versionInfo.ProductName.Trim()
                End If
            Catch ex As Exception
            End Try

            Return ""
        End Function

        ''' <summary>
        ''' Uses two calls. The first passes no buffer so that requiredSize receives the needed
        ''' length, and the second fills a buffer of that capacity. A zero size after the first
        ''' call, or a non-zero return from the second, is treated as no value and gives an empty
        ''' string.
        ''' </summary>
        Private Shared Function AssocQueryStringValue(assocString As AssocStr, extension As String) As String
            Dim requiredSize As UInteger = 0
            AssocQueryString(0, assocString, extension, Nothing, Nothing, requiredSize)

            If requiredSize = 0 Then
                Return ""
            End If

            Dim resultBuffer = New StringBuilder(CInt(requiredSize))
            If AssocQueryString(0, assocString, extension, Nothing, resultBuffer, requiredSize) = 0 Then
                ' Any trailing null characters from the native buffer are stripped so that the
                ' string compares and displays cleanly.
                Return resultBuffer.ToString().TrimEnd(ChrW(0))
            End If

            Return ""
        End Function

        ''' <summary>
        ''' Pairs a display text shown in the combo box, via ToString, with the value actually used
        ''' for export.
        ''' </summary>
        Private Class CsvOption
            Friend ReadOnly Value As String
            Private ReadOnly _displayText As String

            Friend Sub New(displayText As String, optionValue As String)
                _displayText = displayText
                Me.Value = optionValue
            End Sub

            Public Overrides Function ToString() As String
                Return _displayText
            End Function
        End Class

    End Class

    Private Delegate Sub BooleanDelegateSub(value As Boolean)

    ''' <summary>
    ''' InSachen has value 0 and is therefore the default of an unassigned DataFocus variable.
    ''' </summary>
    Private Enum DataFocus
        InSachen = 0
        Register = 1
        Objekt = 2
        ObjektSuchdaten = 3
        Vertragsnummer = 4
        Mieternummer = 5
    End Enum

    Friend Enum DisplayMode
        ''' <summary>
        ''' None has value 0, so an uninitialized DisplayMode field reads as None.
        ''' </summary>
        None = 0
        Journal = 1
        AccountOverview = 2
        SingleAccount = 3
        ExpirationInterestHF = 4
        ExpirationInterestCosts = 5
        RegularPostings = 6
        PaymentPlan = 7
        DocumentsView = 8
    End Enum

    Private Enum GläubigerEnum
        Demo1 = 0
        Demo2 = 1
        Custom = 2
        FENVODOR = 3
        EvraFen = 4
    End Enum

    Private Enum ZinsFocus
        Hauptforderung = 0
        HFZins = 1
        KostenZins = 2
        Zinstage = 3
    End Enum

End Class
