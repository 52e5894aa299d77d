' Keeps a law office's sender details and license keys in sync between the application settings,
' an encrypted private settings file and the values printed on generated documents. XSettings
' carries the data. It is filled from settings, written to file only under qualifying subscription
' licenses, and read back through LoadFromFile, after which SaveToSettings applies it only if its
' keys validate. A flag file links both directions: SaveSettingsDirect appends to it before an
' update, and AutoUpdateSettings loads the private file while the flag exists, then renames the
' flag with a .done suffix. The RaDocument functions build the sender values for documents,
' substituting sample data under a demo license and blanking leftover sample data otherwise.
Imports GARDALOR.Recht.Api
Imports GARDALOR.FA367.Toolbox
Imports System.IO
Imports System.Runtime.Serialization
Imports System.Runtime.Serialization.Json
Imports System.Xml

Public Class ToolsSettings
    ''' <summary>
    ''' Selects the file format for SaveToFile and LoadFromFile; both default to XML_Encrypted, so a
    ''' file must be read with the same type it was written with.
    ''' </summary>
    Public Enum StorageTypeEnum
        JSON
        XML
        XML_Encrypted
    End Enum

    Public Class UserComputer
        Public Property UserName As String
        Public Property ComputerName As String
    End Class

    ''' <summary>
    ''' Confirmation dialog shown at startup, possibly with no owner after the splash screen has
    ''' closed. It is therefore top-most, centred and listed in the taskbar so the user can find it.
    ''' </summary>
    Private NotInheritable Class StartupLoadSettingsDialog
        Inherits Form

        Private ReadOnly _messageLabel As Label
        Private ReadOnly _okButton As Button
        Private ReadOnly _cancelButton As Button

        Public Sub New(messageText As String)
            Font = New Font("Segoe UI", 9.0!, FontStyle.Regular, GraphicsUnit.Point)
            FormBorderStyle = FormBorderStyle.FixedDialog
            MaximizeBox = False
            MinimizeBox = False
            ClientSize = New Size(430, 165)
            ShowIcon = False
            ShowInTaskbar = True
            StartPosition = FormStartPosition.CenterScreen
            Text = My.Application.Info.Title
            TopMost = True

            _messageLabel = New Label()
            With _messageLabel
                .AutoSize = False
                .Location = New Point(24, 22)
                .Size = New Size(382, 76)
                .Text = messageText
                .TextAlign = ContentAlignment.MiddleLeft
            End With

            _okButton = New Button()
            With _okButton
                .DialogResult = DialogResult.OK
                .Location = New Point(220, 114)
                .Size = New Size(90, 28)
                .Text = "OK"
                .UseVisualStyleBackColor = True
            End With

            _cancelButton = New Button()
            With _cancelButton
                .DialogResult = DialogResult.Cancel
                .Location = New Point(316, 114)
                .Size = New Size(90, 28)
                .Text = "Abbrechen"
                .UseVisualStyleBackColor = True
            End With

            ' Enter maps to OK and Escape to Cancel; closing the window with the title-bar button
            ' also yields Cancel, which callers treat as "do not load".
            AcceptButton = _okButton
            CancelButton = _cancelButton
            Controls.Add(_messageLabel)
            Controls.Add(_okButton)
            Controls.Add(_cancelButton)
        End Sub

        ''' <summary>
        ''' Re-asserts top-most and active state once visible, because a window without an owner at
        ''' startup can otherwise open behind other windows.
        ''' </summary>
        Protected Overrides Sub OnShown(e As EventArgs)
            MyBase.OnShown(e)
            WindowState = FormWindowState.Normal
            TopMost = True
            Activate()
            BringToFront()
        End Sub
    End Class

    ''' <summary>
    ''' Transfer object for sender data and license keys; DataMember members are what the JSON
    ''' serializer writes and reads, while the backing field is excluded.
    ''' </summary>
    <Serializable()> Public Class XSettings
        <DataMember> Public OfferCreateMail As Boolean = True

        <IgnoreDataMember> Private _LicenseKey As String = ""
        <DataMember> Public Property RA_NAME As String
        <DataMember> Public Property RA_Zusatz As String
        <DataMember> Public Property RA_Strasse As String
        <DataMember> Public Property RA_PLZ_ORT As String
        <DataMember> Public Property RA_Telefon As String
        <DataMember> Public Property RA_Fax As String
        <DataMember> Public Property RA_EMAIL As String
        <DataMember> Public Property RA_IBAN As String
        <DataMember> Public Property RA_BIC As String
        <DataMember> Public Property RA_BANK As String

        <DataMember> Public Property LicenseKey As String
            Get
                Return _LicenseKey
            End Get
            Set(value As String)
                _LicenseKey = value
            End Set
        End Property
        <DataMember> Public Property ActivationKey As String
        <DataMember> Public Property DocumentFolder As String


        ''' <summary>
        ''' Builds a license from the stored key pair and reports its validity; any exception, such
        ''' as a malformed key, counts as invalid rather than propagating.
        ''' </summary>
        Function TestLicense() As Boolean
            Try
                Return New LicenseCheck.License(LicenseKey, ActivationKey).IsLicenseValid()
            Catch ex As Exception
                Return False
            End Try
        End Function

        ''' <summary>
        ''' Copies every sender field and the license pair from the current settings, so a fresh
        ''' instance mirrors what the application is using now.
        ''' </summary>
        Sub LoadFromSettings()
            Dim se = My.Settings
            RA_BANK = se.RA_BANK
            RA_BIC = se.RA_BIC
            RA_EMAIL = se.RA_EMAIL
            RA_Fax = se.RA_Fax
            RA_IBAN = se.RA_IBAN
            RA_NAME = se.RA_NAME
            RA_Strasse = se.RA_Strasse
            RA_PLZ_ORT = se.RA_PLZ_ORT
            RA_Telefon = se.RA_Telefon
            RA_Zusatz = se.RA_Zusatz
            OfferCreateMail = se.OfferCreateMail
            DocumentFolder = se.DocumentFolder
            LicenseKey = Global.GARDALOR.My.Settings.LicenseKey
            ActivationKey = Global.GARDALOR.My.Settings.ActivationKey
        End Sub

        ''' <summary>
        ''' Saves the values to the settings and sets the license
        ''' </summary>
        Function SaveToSettings() As Boolean

            ' Nothing is written unless the carried keys form a valid license, so a file with bad
            ' keys leaves the settings untouched.
            If TestLicense() Then
                ' A Nothing street means the data came from an older file without that field, so
                ' the existing street is kept; LoadAndSaveSettingsFromFile tells the user about
                ' this case.
                If RA_Strasse IsNot Nothing Then
                    My.Settings.RA_Strasse = RA_Strasse
                End If
                ' Failures while storing the sender fields are swallowed, and the license is still
                ' installed below.
                Try
                    My.Settings.RA_BANK = RA_BANK
                    My.Settings.RA_BIC = RA_BIC
                    My.Settings.RA_EMAIL = RA_EMAIL
                    My.Settings.RA_Fax = RA_Fax
                    My.Settings.RA_IBAN = RA_IBAN
                    My.Settings.RA_NAME = RA_NAME
                    My.Settings.RA_PLZ_ORT = RA_PLZ_ORT
                    My.Settings.RA_Telefon = RA_Telefon
                    My.Settings.RA_Zusatz = RA_Zusatz
                    My.Settings.OfferCreateMail = OfferCreateMail
                    My.Settings.DocumentFolder = DocumentFolder
                    SettingsHelper.SafeSave(My.Settings)

                Catch ex As Exception

                End Try
                ' The old license is removed before the new pair is set. True is returned only
                ' when this whole block completes; any exception falls through to False.
                Try
                    My.Application.DeleteLicense()
                    My.Application.SetNewLicenseKey(LicenseKey, ActivationKey)


                    Tools.Test2("")
                    Return True
                Catch ex As Exception
                End Try

            End If
            Return False
        End Function

        Sub SaveToFile(Filename As String, Optional AddFlagFile As Boolean = False, Optional storageType As StorageTypeEnum = StorageTypeEnum.XML_Encrypted)
            Try
                ' Writing is allowed only for a valid Advanced, Professional or Special license
                ' whose version is Abo2023 with at least one active user; in every other case the
                ' method returns without touching the file.
                Dim onlyDualUserLicenseCanWrite As Boolean = False
                If My.Application.License IsNot Nothing AndAlso
                    My.Application.License.IsLicenseValid() AndAlso
                    (My.Application.License.LicenseType = LicenseCheck.LicenseTypeEnum.Advanced OrElse
                    My.Application.License.LicenseType = LicenseCheck.LicenseTypeEnum.Professional OrElse
                    My.Application.License.LicenseType = LicenseCheck.LicenseTypeEnum.Special) Then
                    If My.Application.License.LicenseVersion = LicenseCheck.LicenseVersionEnum.Abo2023 AndAlso My.Application.License.MaxActiveUsers >= 1 Then
                        onlyDualUserLicenseCanWrite = True
                    End If
                End If


                If Not onlyDualUserLicenseCanWrite Then Exit Sub
                ' JSON goes through the data-contract serializer, and FileMode.Create truncates an
                ' existing file. Both XML variants are delegated to xmlTools, with the encryption
                ' flag derived from the chosen type.
                Select Case storageType
                    Case StorageTypeEnum.JSON
                        Dim serializer As DataContractJsonSerializer = New DataContractJsonSerializer(GetType(XSettings))
                        Using fsA As New FileStream(Filename, FileMode.Create, FileAccess.Write)
                            serializer.WriteObject(fsA, Me)
                            fsA.Close()
                        End Using
                    Case StorageTypeEnum.XML, StorageTypeEnum.XML_Encrypted
                        xmlTools.SaveEncXML(Filename, Me, GetType(XSettings), storageType = StorageTypeEnum.XML_Encrypted)
                End Select

            Catch ex As Exception

            End Try
        End Sub


    End Class
    ''' <summary>
    ''' Returns a copy of stored, so the caller's dictionary is never modified. Keys are compared
    ''' ordinally, so the casing must match the setting names exactly.
    ''' </summary>
    Friend Shared Function RaDocumentValues(isDemo As Boolean, stored As IDictionary(Of String, String)) As Dictionary(Of String, String)
        Dim values As New Dictionary(Of String, String)(stored, StringComparer.Ordinal)
        ' Under a demo license, every sender field is replaced with fixed sample data and the bank
        ' fields are left empty, whatever the user entered.
        If isDemo Then
            values("RA_NAME") = "Dr. Habrecht & Partner"
            values("RA_Zusatz") = "Rechtsanwälte & Notare"
            values("RA_Strasse") = "Juristengasse 1"
            values("RA_PLZ_ORT") = "12345 Berlin"
            values("RA_Telefon") = "030 / 23125 001"
            values("RA_Fax") = "030 / 23125 002"
            values("RA_EMAIL") = "demo@example.invalid"
            values("RA_IBAN") = ""
            values("RA_BIC") = ""
            values("RA_BANK") = ""
        Else
            ' Each key maps to sample values used by demo versions. A stored value equal to one of
            ' them, after trimming and ignoring case, is cleared so sample data never reaches a
            ' production document.
            Dim clearDemoProductionRaAddress As New Dictionary(Of String, String()) From {
                {"RA_NAME", {"Dr. Habrecht & Partner", "Kanzlei Beispiel & Partner"}},
                {"RA_Zusatz", {"Rechtsanwälte & Notare", "Rechtsanwälte und Steuerberater"}},
                {"RA_Strasse", {"Juristengasse 1", "Juristengasse 12", "Beispielweg 5"}},
                {"RA_PLZ_ORT", {"12345 Berlin", "01234 Beispielstadt"}},
                {"RA_EMAIL", {"demo@example.invalid", "info@kanzlei-beispiel.example"}},
                {"RA_IBAN", {"DE07 1234 1234 1234 1234 12"}},
                {"RA_BIC", {"ABCDDEU2000"}},
                {"RA_BANK", {"Geiz & Söhne Bank Berlin"}}
            }
            For Each entry In clearDemoProductionRaAddress
                If values.ContainsKey(entry.Key) Then
                    For Each oldDemoValue In entry.Value
                        If String.Equals(If(values(entry.Key), "").Trim(), oldDemoValue, StringComparison.OrdinalIgnoreCase) Then
                            values(entry.Key) = ""
                            Exit For
                        End If
                    Next
                End If
            Next
            ' Phone and fax are matched by digits only, against a bare number, the number with a
            ' leading 0, and the number with a 49 prefix. For example, "+49 30 23125001" reduces
            ' to "493023125001", which equals "49" plus the demo phone digits, so the phone value
            ' is cleared. Both keys must be present in stored, or the indexer throws.
            For Each numberKey In {"RA_Telefon", "RA_Fax"}
                Dim digits = Text.RegularExpressions.Regex.Replace(If(values(numberKey), ""), "[^0-9]", "")
                Dim compactOldNumber = If(numberKey = "RA_Telefon", "99912340701", "99912340755")
                Dim compactOldDemoNumber = If(numberKey = "RA_Telefon", "3023125001", "3023125002")
                If digits = "0" & compactOldNumber OrElse digits = "49" & compactOldNumber OrElse digits = compactOldNumber OrElse
                    digits = "0" & compactOldDemoNumber OrElse digits = "49" & compactOldDemoNumber OrElse digits = compactOldDemoNumber Then
                    values(numberKey) = ""
                End If
            Next
        End If

        Return values
    End Function

    ''' <summary>
    ''' Joins the present, non-blank address parts with ", " in a fixed order: addition, street,
    ''' then postcode and city. The name is never included.
    ''' </summary>
    Friend Shared Function RaAddressLine(values As IDictionary(Of String, String)) As String
        Dim parts As New List(Of String)()
        For Each key In {"RA_Zusatz", "RA_Strasse", "RA_PLZ_ORT"}
            Dim value As String = Nothing
            If values.TryGetValue(key, value) AndAlso Not String.IsNullOrWhiteSpace(value) Then
                parts.Add(value.Trim())
            End If
        Next

        Dim name As String = Nothing
        ' With no address part and no name, a German placeholder asking the user to complete the
        ' office data is returned instead of an empty line.
        If parts.Count = 0 Then
            If values.TryGetValue("RA_NAME", name) AndAlso Not String.IsNullOrWhiteSpace(name) Then
                Return String.Join(", ", parts)
            End If
            Return "Absender fehlt – bitte Kanzleidaten ergänzen."
        End If

        Return String.Join(", ", parts)
    End Function

    Friend Shared Function RaDocumentAddressLine() As String
        Return RaAddressLine(RaDocumentValues(UseDemoSender(), StoredRaValues()))
    End Function

    ''' <summary>
    ''' Always supplies all ten sender keys, which satisfies the phone and fax lookups in
    ''' RaDocumentValues and the indexer in RaDocumentValue.
    ''' </summary>
    Private Shared Function StoredRaValues() As Dictionary(Of String, String)
        Return New Dictionary(Of String, String) From {
            {"RA_NAME", My.Settings.RA_NAME},
            {"RA_Zusatz", My.Settings.RA_Zusatz},
            {"RA_Strasse", My.Settings.RA_Strasse},
            {"RA_PLZ_ORT", My.Settings.RA_PLZ_ORT},
            {"RA_Telefon", My.Settings.RA_Telefon},
            {"RA_Fax", My.Settings.RA_Fax},
            {"RA_EMAIL", My.Settings.RA_EMAIL},
            {"RA_IBAN", My.Settings.RA_IBAN},
            {"RA_BIC", My.Settings.RA_BIC},
            {"RA_BANK", My.Settings.RA_BANK}
        }
    End Function

    ''' <summary>
    ''' A missing license is treated as non-demo, so stored values are cleaned rather than replaced.
    ''' </summary>
    Friend Shared Function UseDemoSender() As Boolean
        Dim license = My.Application.License
        Return license IsNot Nothing AndAlso license.IsDemo
    End Function

    ''' <summary>
    ''' Throws KeyNotFoundException for any name outside the ten sender keys.
    ''' </summary>
    Friend Shared Function RaDocumentValue(settingName As String) As String
        Return RaDocumentValues(UseDemoSender(), StoredRaValues())(settingName)
    End Function

    ''' <summary>
    ''' managed the saving of settings or storings settings 
    ''' </summary>
    ''' <param name="BeforeUpdate">Wenn True, wird zusätzlich ein Eintrag in die private Flag-Datei geschrieben.</param>
    Public Shared Sub SaveSettingsDirect(Optional BeforeUpdate As Boolean = False)
        ' Only an activated Abo2023 license triggers the export; any exception is swallowed, so
        ' callers cannot tell whether the file was written.
        Try
            If My.Application.License IsNot Nothing AndAlso My.Application.License.LicenseVersion = LicenseCheck.LicenseVersionEnum.Abo2023 AndAlso My.Application.License.IsActivated Then
                Dim privateSettingsFile As String = My.Application.PrivateSettingsFile()
                ' The write time is captured first because SaveToFile may exit silently. A later
                ' timestamp is the only evidence that the file was actually rewritten, and only
                ' then is the flag written.
                Dim previousWriteTime As DateTime = IO.File.GetLastWriteTimeUtc(privateSettingsFile)
                LoadFromSettings().SaveToFile(privateSettingsFile, False, StorageTypeEnum.XML_Encrypted)
                If BeforeUpdate AndAlso IO.File.GetLastWriteTimeUtc(privateSettingsFile) > previousWriteTime Then
                    LogFlag() 'Before an update, write a private flag
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub


    ''' <summary>
    ''' Appends one tab-separated line to the flag file: timestamp, application version, action
    ''' text, user name and computer name. Its existence, not its content, is what makes
    ''' AutoUpdateSettings load the private file.
    ''' </summary>
    Private Shared Sub LogFlag(Optional direction_write As Boolean = True, Optional ActionText As String = "Write-Settings")
        Dim flagFileName As String = My.Application.PrivateFlagFile
        Try
            ' If an earlier load already renamed the flag to .done and no new flag exists, the old
            ' file is moved back so the log keeps growing in a single file.
            If System.IO.File.Exists(My.Application.PrivateFlagFile & ".done") And Not System.IO.File.Exists(My.Application.PrivateFlagFile) Then
                System.IO.File.Move(My.Application.PrivateFlagFile() & ".done", My.Application.PrivateFlagFile)
            End If

        Catch ex As Exception

        End Try

        Using LogWriter As StreamWriter = My.Computer.FileSystem.OpenTextFileWriter(flagFileName, True)
            LogWriter.WriteLine(Format(Now, "yyyy-MM-dd HH:mm") & vbTab & My.Application.Info.Version.ToString() & vbTab & ActionText & vbTab & My.User.Name & vbTab & My.Computer.Name)
            frmLicense.Test(ActionText, False)
            LogWriter.Close()
        End Using
    End Sub


    ''' <summary>
    ''' Checks whether the private settings flag file exists (or asks, for a stored demo license) and loads the private settings file if needed.
    ''' </summary>
    Public Shared Function AutoUpdateSettings(Optional force As Boolean = False, Optional owner As IWin32Window = Nothing) As Boolean
        ' True is returned only when the private file existed and was handed to
        ' LoadAndSaveSettingsFromFile, even if its license was then rejected; any exception yields
        ' False.
        Dim settingsChanged As Boolean = False ' Flag to indicate if the settings have been loaded
        Dim shouldLoadSettings As Boolean = False
        Dim privateSettingsFile = My.Application.PrivateSettingsFile()
        Try
            ' Loading is triggered by force, by an existing flag file, or, for a stored demo key
            ' with a private file present, by the user confirming the dialog.
            If force OrElse System.IO.File.Exists(My.Application.PrivateFlagFile) Then
                shouldLoadSettings = True
            ElseIf IsStoredDemoLicense() AndAlso System.IO.File.Exists(privateSettingsFile) Then
                Try
                    Dim fi As New IO.FileInfo(privateSettingsFile)
                    ' The splash screen is closed first so it cannot cover the modal question.
                    My.Application.CloseSplashScreenBeforeDialog()
                    If ShowLoadSettingsQuestion(fi.LastWriteTime, owner) = DialogResult.OK Then
                        shouldLoadSettings = True
                    End If
                Catch ex As Exception
                End Try
            End If

            If shouldLoadSettings Then
                If force Then
                    frmLicense.Test("AutoUpdateSettings-Force", False)
                End If
                If IO.File.Exists(My.Application.PrivateFlagFile) Then
                    frmLicense.Test("AutoUpdateSettings-PrivateFlagFileExists", False)
                End If
                If System.IO.File.Exists(My.Application.PrivateSettingsFile) Then
                    frmLicense.Test("PrivateSettingsExist", False)


                    ' Loading happens before the flag is logged and renamed. If loading throws,
                    ' the flag stays in place, and the load is attempted again on the next call.
                    LoadAndSaveSettingsFromFile(My.Application.PrivateSettingsFile)
                    settingsChanged = True
                    'Log that the settings were loaded
                    LogFlag(False, "Load-Settings")

                    Try
                        ' Renaming the flag to .done stops the private file from loading again on
                        ' every start until a new flag is written.
                        If System.IO.File.Exists(My.Application.PrivateFlagFile) Then
                            IO.File.Move(My.Application.PrivateFlagFile, My.Application.PrivateFlagFile & ".done")
                        End If

                    Catch ex As Exception

                    End Try

                Else
                    frmLicense.Test("No-PrivateSettings", False)
                End If
            End If

            Return settingsChanged
        Catch ex As Exception
        End Try
        Return False
    End Function

    Private Shared Function IsStoredDemoLicense() As Boolean
        ' A missing key is treated as empty. The match is a case-insensitive substring test, so
        ' any key containing the demo marker qualifies.
        Return If(Global.GARDALOR.My.Settings.LicenseKey, "").IndexOf("-DEMO-", StringComparison.OrdinalIgnoreCase) >= 0
    End Function

    Private Shared Function ShowLoadSettingsQuestion(lastWriteTime As DateTime, owner As IWin32Window) As DialogResult
        Dim message = String.Format("Das Programm hat eine gültige Lizenzdatei vom {0} gefunden. {1}Wollen Sie diese Daten jetzt laden?",
                                    Format(lastWriteTime, "dd.MM.yyyy HH:mm"), vbCrLf)
        Using dialog As New StartupLoadSettingsDialog(message)
            Dim ownerForm = TryCast(owner, Form)
            ' The owner is used only if it is a live, visible Form; otherwise the dialog is shown
            ' unowned and relies on its own top-most settings.
            If ownerForm IsNot Nothing AndAlso Not ownerForm.IsDisposed AndAlso ownerForm.Visible Then
                Return dialog.ShowDialog(ownerForm)
            End If
            Return dialog.ShowDialog()
        End Using
    End Function

    ''' <summary>
    ''' Loads the settings from the file and applies them when the license is valid
    ''' </summary>
    ''' <param name="filename"></param>
    Public Shared Sub LoadAndSaveSettingsFromFile(filename As String)
        ' Starts from an empty instance. If the file cannot be read, LoadFromFile leaves this
        ' instance as is, and its license test decides whether anything is applied.
        Dim ch As New XSettings

        LoadFromFile(ch, filename)
        If ch.TestLicense() Then
            If ch.SaveToSettings() Then
                ' A Nothing street after a successful apply means SaveToSettings kept the previous
                ' street, so the user is asked to check the address.
                If ch.RA_Strasse Is Nothing Then
                    MessageBox.Show("Die Lizenz und die gespeicherten Kanzleidaten wurden geladen. Diese ältere Lizenzdatei enthält keine Straße. Die bisher eingetragene Straße wurde beibehalten. Bitte prüfen und ergänzen Sie die Anschrift unter Extras > Anwaltsdaten u. Speicherort.", "Kanzleidaten prüfen", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Convenience factory returning a snapshot of the current settings. SaveSettingsDirect uses it
    ''' to export exactly what is stored.
    ''' </summary>
    Public Shared Function LoadFromSettings() As XSettings
        Dim ch As New XSettings
        ch.LoadFromSettings()
        Return ch
    End Function

    ''' <summary>
    ''' ch is ByRef because deserialization produces a new instance that replaces the caller's. On
    ''' any failure, the caller's instance is left as passed in.
    ''' </summary>
    Friend Shared Sub LoadFromFile(ByRef ch As XSettings, Filename As String, Optional ByVal storageType As ToolsSettings.StorageTypeEnum = ToolsSettings.StorageTypeEnum.XML_Encrypted)
        Try

            Dim serializer As DataContractJsonSerializer
            Select Case storageType
                Case ToolsSettings.StorageTypeEnum.JSON
                    serializer = New DataContractJsonSerializer(GetType(XSettings))
                    Using fs As New FileStream(Filename, FileMode.Open, FileAccess.Read)
                        ch = DirectCast(serializer.ReadObject(fs), XSettings)
                        fs.Close()
                    End Using

                Case ToolsSettings.StorageTypeEnum.XML_Encrypted, ToolsSettings.StorageTypeEnum.XML
                    ch = xmlTools.LoadDecryptXML(Of XSettings)(ch, Filename, storageType = ToolsSettings.StorageTypeEnum.XML_Encrypted)
            End Select


        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Löscht die Datei
    ''' </summary>
    ''' <param name="Filename"></param>
    Public Shared Sub DeleteFile(Filename As String)
        ' Missing files and delete errors are both ignored, so the method never throws for an
        ' absent or locked file.
        If IO.File.Exists(Filename) Then
            Try
                Kill(Filename)
            Catch ex As Exception

            End Try
        End If

    End Sub

End Class
