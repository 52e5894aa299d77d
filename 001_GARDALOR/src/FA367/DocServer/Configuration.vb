' Holds the program's shared settings and loads and saves them from two XML files: a general
' configuration with formats, paths and creditor addresses, and an interest file with base-rate
' changes, the change cycle, the limitation period and the default interest day. The Friend
' constructor stores both file names and creates the shared collections, so it must run before the
' readers, Adressen or DefaultGläubiger are used. Each reader walks its file node by node and
' dispatches on the lowercased element name to small helpers that copy attributes into shared
' fields. Each reader throws on an unknown element and raises ConfigRead after a full pass. The
' two writers emit the element names the readers expect and raise ConfigWritten or EzbWritten.
' Folder helpers pick a documents folder with a System subfolder, and ConfigFileInSystemPath
' redirects file names there.
Imports System.Xml
Imports GARDALOR.Interfaces.BaseOptionSettings.DefineConstants
Imports GARDALOR.Recht.Api
Imports DocServer.NoDDE.FA367RechtApi

Namespace FA367.DocServer

''' <summary>
''' Every setting and collection is Shared, so all instances see one state; an instance is needed
''' only for the constructor, the Reload methods and the readers, which pass it on to ConfigRead
''' handlers.
''' </summary>
Public Class Configuration
' in diesem projekt wird auch die ezb-datei verwaltet. Damit ist allerdings, bei Nutzung von mehreren exe-Dateien, sicher gestellt, daß immer die
' aktuellsten zinsen vorliegen.

    Private Const HelpFileName As String = "fa367.pdf"

#Region " Klasse ConfigEventArgs"
    ''' <summary>
    ''' Carries the Configuration instance whose reader has just finished to the ConfigRead
    ''' handlers.
    ''' </summary>
    Public Class ConfigEventArgs
        Inherits System.EventArgs
        ''' <summary>
        ''' Set to the instance that ran the read; handlers reach the settings through it or through
        ''' the Shared members.
        ''' </summary>
        Public Config As Configuration
    End Class
#End Region

    'EZB/Diskont-Zinsen
    Private Shared _EZBInterestRates As Generic.SortedList(Of Date, BaseRateDefinition.BaseRate)
    ''' <summary>
    ''' Paths exactly as given to the constructor; the readers open these, while the ConfigFileName
    ''' and EzbFileName properties return them after redirection by ConfigFileInSystemPath.
    ''' </summary>
    Private Shared _ConfigFileName As String
    Private Shared _EZBFileName As String
    ''' <summary>
    ''' Filled from a helpfile element; HelpFile uses it only when the file actually exists.
    ''' </summary>
    Private Shared _HelpFile As String

#Region " Werte, die bei jedem Aufruf aktualisiert werden "
    Public Shared Turnus As Generic.List(Of String)
    Public Shared TechnicalInterestChangeText As String
    ''' <summary>
    ''' Set from the Zinsmethode element: Tage="365" gives act_act, any other value gives
    ''' kfm_30_360.
    ''' </summary>
    Public Shared DefaultInterestMethod As Kopfdaten.Zinsmethode
#End Region

#Region " Public Enums "
    Public Enum VerzinsungsTag
        TagDerFaelligkeit
        TagDerZahlung
    End Enum
    Public Enum TextAlign
        Right
        Center
        Left
    End Enum
#End Region

#Region " Events "
    Public Delegate Sub ConfigReadEventHandler(ByVal sender As Object, ByVal e As ConfigEventArgs)
    ''' <summary>
    ''' Raised by both XMLReadConfig and XMLReadEZB once their loop has run to the end; not raised
    ''' when a reader throws or returns early.
    ''' </summary>
    Public Shared Event ConfigRead As ConfigReadEventHandler

    Public Delegate Sub ConfigWrittenEventHandler()
    ''' <summary>
    ''' Raised by XMLWriteConfig after its file has been written and closed.
    ''' </summary>
    Public Shared Event ConfigWritten As ConfigWrittenEventHandler

    Public Delegate Sub EzbWrittenEventHandler()
    ''' <summary>
    ''' Raised by XMLWriteEZB after its file has been written and closed.
    ''' </summary>
    Public Shared Event EzbWritten As EzbWrittenEventHandler
#End Region

#Region " Shared Allgemeine Werte "
    ''' <summary>
    ''' Replaced by the Betrag and Datum attributes of a Format element and written back under the
    ''' same names by XMLWriteConfig.
    ''' </summary>
    Public Shared FormatBetrag As String = "#,##0.00"
    Public Shared Currency As String = "€"
    Public Shared FormatDatum As String = "dd.MM.yyyy"

    Public Shared BaseRateTextShort As String = "% üB"
    Public Shared BaseRateTextLong As String = "Prozentpunkte über Basiszins"

    ''' <summary>
    ''' Overwritten by the Jahre attribute of Zinsverjährung in the interest file; a value that does
    ''' not convert to Integer leaves the current number in place.
    ''' </summary>
    Public Shared InterestExpiringYears As Integer = 3
    ''' <summary>
    ''' Stored in the interest file as the enum's integer, so TagDerFaelligkeit is 0 and
    ''' TagDerZahlung is 1.
    ''' </summary>
    Public Shared DefaultVerzinsungsTag As VerzinsungsTag = VerzinsungsTag.TagDerZahlung

    Public Shared HeadLineAlignment As TextAlign = TextAlign.Right
    Public Shared SecondHeadAlignment As TextAlign = TextAlign.Left

    Public Shared DocumentNewDefaultPath As String = "" ' Root-Ablagepfad für die eigenen Dokumente.
    ''' <summary>
    ''' Both flags are read with CBool from the anzeigen attribute, so the text must be a Boolean
    ''' literal such as True or False, which is what CStr writes.
    ''' </summary>
    Public Shared DisplayDecZeroes As Boolean = False   'Beträge immer auch mit allen Nachkommastellen anzeigen
    Public Shared DisplayNumZeroes As Boolean = False   'Nullwerte immer anzeigen.

    'technische Zinsänderung - Neuberechnung (bisher ist lediglich Pflicht, daß die Forderung mitgeteilt wird. In diesem Fall kann ein 
    ' Zinsbetrag auch hinter dem berechneten Betrag erscheinen.
    ' --> theoretisch sollte irgendein Firmenregelwerk angegbeen sein.
    'theoretisch auch Zahlung nach Titulierung: mit oder ohne Zinsen?
#End Region

#Region " Get-Only Properties: Nur für diese exe-Datei "
    ''' <summary>
    ''' Cached results of FA367_Application_DefaultFolder and ConfigFolder; an empty string means
    ''' not yet computed, and once set they are kept for the life of the process.
    ''' </summary>
    Private Shared _ApplicationFolder As String = ""
    Private Shared _ConfigFolder As String = ""
    Private Shared _TemplateFolder As String = ""

#End Region

#Region " Konstruktor "
    ''' <summary>
    ''' Resets the Shared rate list, Turnus and the address dictionary, so constructing a second
    ''' instance wipes what an earlier one had read; _DefaultAdresse and the scalar settings are
    ''' left untouched.
    ''' </summary>
    Friend Sub New(ByVal ConfigFileName As String, ByVal EzbFileName As String)
        ' Same comparer as in XMLReadEZB, so the list keeps one ordering whichever method created
        ' it.
        _EZBInterestRates = New Generic.SortedList(Of Date, BaseRateDefinition.BaseRate)(New Comparer.SortLastDateFirst)
        _ConfigFileName = ConfigFileName
        _EZBFileName = EzbFileName
        Turnus = New Generic.List(Of String)
        _Adressen = New Generic.Dictionary(Of String, Adresse)
    End Sub
#End Region

    ''' <summary>
    ''' Built anew from My.Settings on every call, so a caller may change the returned object
    ''' without touching the default; DefaultHfIsEZB selects EZB mode, otherwise Fixed, and the
    ''' stored rate is copied in both cases.
    ''' </summary>
    Public Shared ReadOnly Property DefaultZinssatzHF() As InterestValue
        Get
            Dim Value As New InterestValue

            Value.InterestRateValue = My.Settings.DefaultHfZinssatz
            If My.Settings.DefaultHfIsEZB = True Then
                Value.InterestType = InterestValue.InterestModeEnum.EZB
            Else
                Value.InterestType = InterestValue.InterestModeEnum.Fixed
            End If
            Return Value
        End Get
    End Property
    ''' <summary>
    ''' Same rule as DefaultZinssatzHF, driven by the Kosten settings instead.
    ''' </summary>
    Public Shared ReadOnly Property DefaultZinssatzKosten() As InterestValue
        Get
            Dim Value As New InterestValue
            Value.InterestRateValue = My.Settings.DefaultKostenZinssatz
            If My.Settings.DefaultKostenIsEZB = True Then
                Value.InterestType = InterestValue.InterestModeEnum.EZB
            Else
                Value.InterestType = InterestValue.InterestModeEnum.Fixed
            End If
            Return Value
        End Get
    End Property

    ''' <summary>
    ''' Returns the current list object; XMLReadEZB replaces it with a new list rather than clearing
    ''' it, so a reference taken before a reload keeps the old entries.
    ''' </summary>
    Friend Shared ReadOnly Property EZBInterestRates() As Generic.SortedList(Of Date, BaseRateDefinition.BaseRate)
        Get
            Return _EZBInterestRates
        End Get
    End Property
    ''' <summary>
    ''' Re-reads the file whose path was given to the constructor; exceptions from the reader pass
    ''' straight to the caller.
    ''' </summary>
    Public Sub ReloadConfig()
        XMLReadConfig()
    End Sub
    ''' <summary>
    ''' Re-reads the interest file; on success the rate list is a new object, see EZBInterestRates.
    ''' </summary>
    Public Sub ReloadInterests()
        XMLReadEZB()
    End Sub

    ''' <summary>
    ''' Kurzname of the default creditor from the DefaultGläubiger element; it need not match an
    ''' entry, since DefaultGläubiger checks before using it.
    ''' </summary>
    Private Shared _DefaultAdresse As String
    Private Shared _Adressen As Generic.Dictionary(Of String, Adresse)

    Public Demo As Boolean = False
    Friend Shared Function DLS() As String
        Return ("DEMO-LICENSE-KEY-PLACEHOLDER")
    End Function

    ''' <summary>
    ''' Tries three places in order: the path read from the configuration, fa367.pdf next to the
    ''' configuration file, then fa367.pdf in the program folder, and returns an empty string when
    ''' none exists. With the configuration at C:\Data\fa.xml and no helpfile entry, the result is
    ''' C:\Data\fa367.pdf if that file is present.
    ''' </summary>
    Public Shared ReadOnly Property HelpFile() As String
        Get
            If _HelpFile <> "" AndAlso System.IO.File.Exists(_HelpFile) Then
                Return _HelpFile
            Else
                Dim DirectoryPath As String = System.IO.Path.GetDirectoryName(_ConfigFileName)
                DirectoryPath = System.IO.Path.Combine(DirectoryPath, HelpFileName)
                If System.IO.File.Exists(DirectoryPath) Then
                    Return DirectoryPath
                Else
                    DirectoryPath = My.Application.Info.DirectoryPath
                    DirectoryPath = System.IO.Path.Combine(DirectoryPath, HelpFileName)
                    If System.IO.File.Exists(DirectoryPath) Then
                        Return DirectoryPath
                    Else
                        Return ""
                    End If
                End If
            End If
        End Get
    End Property

#Region " Read/Write Configuration "
    ''' <summary>
    ''' Report where the files would be looked for; XMLReadConfig and XMLReadEZB themselves open the
    ''' unredirected paths.
    ''' </summary>
    Public Shared ReadOnly Property ConfigFileName As String
        Get
            Return ConfigFileInSystemPath(_ConfigFileName)
        End Get
    End Property
    Public Shared ReadOnly Property EzbFileName As String
        Get
            Return ConfigFileInSystemPath(_EZBFileName)

        End Get
    End Property

    Public Shared ReadOnly Property Adressen() As Generic.Dictionary(Of String, Adresse)
        Get
            Return _Adressen
        End Get
    End Property

    ''' <summary>
    ''' Picks the creditor whose Kurzname was named in DefaultGläubiger; if that name is empty or
    ''' unknown, the first entry the enumerator yields is used instead.
    ''' </summary>
    Public Shared ReadOnly Property DefaultGläubiger() As Adresse
        Get
            If _DefaultAdresse <> "" AndAlso _Adressen.ContainsKey(_DefaultAdresse) Then
                Return _Adressen.Item(_DefaultAdresse)
            ElseIf _Adressen.Count > 0 Then
                Dim AdressEnumerator As Generic.Dictionary(Of String, Adresse).Enumerator = _Adressen.GetEnumerator()
                If AdressEnumerator.MoveNext() Then
                    Return AdressEnumerator.Current.Value
                Else
                    Return New Adresse("Gläubiger")
                End If
            Else
                ' With no addresses at all a fresh placeholder is returned on each call; it is
                ' never added to _Adressen.
                Return New Adresse("Gläubiger")
            End If
        End Get
    End Property

    ''' <summary>
    ''' An empty or unknown Kurzname falls back to DefaultGläubiger, so the result is never Nothing
    ''' as long as the constructor has run.
    ''' </summary>
    Public Shared Function GetGläubiger(ByVal Kurzname As String) As Adresse
        If Kurzname <> "" AndAlso _Adressen.ContainsKey(Kurzname) Then
            Return _Adressen.Item(Kurzname)
        Else
            Return DefaultGläubiger
        End If
    End Function

    ''' <summary>
    ''' Redirects a file name into the System folder only when the given path lies in the folder of
    ''' the executing assembly and a file of the same name exists there. For example, with the
    ''' assembly in C:\App, C:\App\EZB.247 becomes ConfigFolder\EZB.247 if that copy exists; a path
    ''' in any other folder is returned unchanged.
    ''' </summary>
    Friend Shared Function ConfigFileInSystemPath(ByVal FilePathName As String) As String
        Dim strFileName As String = System.IO.Path.GetFileName(FilePathName)
        Dim ConfigConfigFileCandidate As String = System.IO.Path.Combine(ConfigFolder(), strFileName)
        If System.IO.Path.GetDirectoryName(FilePathName) = System.IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly.Location) _
        AndAlso System.IO.File.Exists(ConfigConfigFileCandidate) Then
            Return ConfigConfigFileCandidate
        Else
            Return FilePathName
        End If
    End Function

#Region "xml-Helper"
    ''' <summary>
    ''' Reads the general configuration from _ConfigFileName into the Shared fields and the address
    ''' dictionary; element names are matched case-insensitively.
    ''' </summary>
    Friend Sub XMLReadConfig()
        Dim xmlRead As XmlReader = New XmlTextReader(_ConfigFileName)
        ' Cleared first so a reload replaces the address list instead of adding to it, which would
        ' make Add throw on every Kurzname read again.
        _Adressen.Clear()
        Try
        With xmlRead
            Do While .Read()
                Select Case .NodeType
                    Case Xml.XmlNodeType.Element
                        Select Case LCase(.Name)
                            ' Container elements need no action; Read descends into their children
                            ' by itself, so nesting depth in the file does not matter.
                            Case LCase("fa367Config")
                            Case LCase("helpfile")
                                ' Verwendet die Konfigurationsdatei einen neuen Pfad + Filenamen,
                                'dann überschreibt dieser Eintrag einen fest codierten oder fest vereinbarten
                                _HelpFile = xmlTools.ReadPath(xmlRead)
                            Case LCase("Einstellungen")
                            Case LCase("Adressen")
                            Case Else
                                ' Both element names produce an address of kind Gläubiger;
                                ' XMLWriteConfig writes them as Adresse.
                                If LCase(.Name) = LCase("Gläubiger") OrElse LCase(.Name) = LCase("Adresse") Then
                                    ReadValuesAdresse(xmlRead, "Gläubiger")
                                ElseIf LCase(.Name) = LCase("DefaultGläubiger") Then
                                    ' Only the Kurzname is stored here; the lookup happens later
                                    ' in DefaultGläubiger.
                                    _DefaultAdresse = xmlTools.ReadSingleAttribute(xmlRead, "Kurzname")
                                ElseIf LCase(.Name) = LCase("Nullbeträge") Then
                                    DisplayDecZeroes = CBool(xmlTools.ReadSingleAttribute(xmlRead, "anzeigen"))
                                ElseIf LCase(.Name) = LCase("Nullwerte") Then
                                    DisplayNumZeroes = CBool(xmlTools.ReadSingleAttribute(xmlRead, "anzeigen"))
                                ElseIf LCase(.Name) = LCase("TechnischeZinsänderung") Then
                                    TechnicalInterestChangeText = xmlTools.ReadSingleAttribute(xmlRead, "Text")
                                ElseIf LCase(.Name) = LCase("Zinsmethode") Then
                                    Dim strMethod As String
                                    strMethod = xmlTools.ReadSingleAttribute(xmlRead, "Tage")
                                    ' Only the exact text 365 selects act_act; Tage="360", an
                                    ' empty or any other value all select kfm_30_360.
                                    If strMethod = "365" Then
                                        DefaultInterestMethod = Kopfdaten.Zinsmethode.act_act
                                    Else
                                        DefaultInterestMethod = Kopfdaten.Zinsmethode.kfm_30_360
                                    End If
                                ElseIf LCase(.Name) = LCase("Format") Then
                                    ' The Shared format fields are passed ByRef so ReadFormats
                                    ' overwrites them directly; an attribute it does not find
                                    ' leaves its field as it was.
                                    ReadFormats(xmlRead, FormatBetrag, FormatDatum)
                                ElseIf LCase(.Name) = LCase("Dokumente") Then
                                    DocumentNewDefaultPath = xmlTools.ReadPath(xmlRead)
                                ElseIf LCase(.Name) = LCase("HelpFile") Then
                                    _HelpFile = xmlTools.ReadPath(xmlRead)
                                Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Elementname: " & .Name)
                                    ' An unknown element ends the read: the exception passes
                                    ' through Finally, which closes the reader, ConfigRead is not
                                    ' raised, and the addresses read so far stay in _Adressen.
                                    Throw New ApplicationException("Fehler in Configuration.XMLRead(): Unbekannter Tag (Elementname) in der Konfigurationsdatei " & _ConfigFileName & ": " & .Name)
                                End If
                        End Select

                    ' Text and comment nodes are only echoed to the console; whitespace and other
                    ' node kinds are passed over.
                    Case Xml.XmlNodeType.Text
                        Console.WriteLine("Es folgt ein Text: " & .Value)

                    Case Xml.XmlNodeType.Comment
                        Console.WriteLine("Es folgt ein Kommentar: " & .Value)
                End Select
            Loop
            .Close()
        End With
        Finally
            ' Closes the reader also when parsing throws partway through the file.
            xmlRead.Close()
        End Try
        Dim myArgs As ConfigEventArgs = New ConfigEventArgs
        With myArgs
            .Config = Me
        End With
        ' Handlers run only after the reader has been closed and every setting of this pass has
        ' been applied.
        RaiseEvent ConfigRead(Me, myArgs)
    End Sub

    ''' <summary>
    ''' Reads the interest file from _EZBFileName: base-rate changes into a new sorted list, the
    ''' change cycle into InterestManager, and the limitation years and default interest day into
    ''' Shared fields.
    ''' </summary>
    Friend Sub XMLReadEZB()
        Dim xmlRead As XmlReader = New XmlTextReader(_EZBFileName)
        Dim EZBFound As Boolean = False
        ' A new list rather than Clear, so the result of this pass never mixes with entries from a
        ' previous one.
        _EZBInterestRates = New Generic.SortedList(Of Date, BaseRateDefinition.BaseRate)(New Comparer.SortLastDateFirst)
        Try
        With xmlRead
            Do While .Read()
                Select Case .NodeType
                    Case Xml.XmlNodeType.Element
                        Select Case LCase(.Name)
                            Case LCase("Fa367Ezb")
                            Case LCase("EzbZinssätze")
                                ' Opens the rate section; Zinsänderung and Turnus elements are
                                ' accepted only after this flag has been set.
                                EZBFound = True
                            Case LCase("Zinsverjährung")
                                Dim Values() As String = {"Jahre"}
                                Dim Werte As Generic.Dictionary(Of String, String)
                                Werte = xmlTools.ReadAttributes(xmlRead, Values)
                                Try
                                    ' A missing or non-numeric Jahre attribute is swallowed and
                                    ' InterestExpiringYears keeps its current value.
                                    InterestExpiringYears = CInt(Werte.Item("Jahre"))
                                Catch Ex As Exception
                                End Try
                            Case LCase("Verzinsungstag")
                                Dim Values() As String = {"Default"}
                                Dim Werte As Generic.Dictionary(Of String, String)
                                Werte = xmlTools.ReadAttributes(xmlRead, Values)
                                Try
                                    ' The integer is cast to the enum: 0 gives TagDerFaelligkeit
                                    ' and 1 gives TagDerZahlung; a value that fails to convert
                                    ' leaves the current default.
                                    DefaultVerzinsungsTag = CType(CInt(Werte.Item("Default")), VerzinsungsTag)
                                Catch ex As Exception

                                End Try
                            Case Else
                                ' Any other element met before EzbZinssätze means the file holds
                                ' no rate list: a message box is shown and the method returns, the
                                ' Finally still closes the reader, _EZBInterestRates stays the
                                ' empty new list and ConfigRead is not raised.
                                If EZBFound = False Then
                                    'For Testclient
                                    Console.WriteLine("Fehler: Keine Basiszinssätze")
                                    MsgBox("Die angegebene Datei (" & _EZBFileName & ") enthält keine Aufstellung der Basiszinssätze!")
                                    Exit Sub
                                End If
                                If LCase(.Name) = LCase("Zinsänderung") Then
                                    ' Each change goes straight into the Shared list; a second
                                    ' change with the same GueltigAb makes SortedList.Add throw
                                    ' and ends the read.
                                    ReadValuesBasiszins(xmlRead, _EZBInterestRates)
                                ElseIf LCase(.Name) = LCase("Turnus") Then
                                    ReadTurnus(xmlRead)

                                Else
                                    Console.WriteLine("Fehler: ")
                                    Console.WriteLine("Elementname: " & .Name)
                                    ' Unknown elements end the read the same way as in
                                    ' XMLReadConfig, leaving the rates read so far in the new
                                    ' list.
                                    Throw New ApplicationException("Fehler in Configuration.XMLRead(): Unbekannter Tag (Elementname) in der Konfigurationsdatei " & _ConfigFileName & ": " & .Name)

                                End If
                        End Select

                    Case Xml.XmlNodeType.Text
                        Console.WriteLine("Es folgt ein Text: " & .Value)

                    Case Xml.XmlNodeType.Comment
                        Console.WriteLine("Es folgt ein Kommentar: " & .Value)
                End Select
            Loop
            .Close()
        End With
        Finally
            xmlRead.Close()
        End Try
        Dim myArgs As ConfigEventArgs = New ConfigEventArgs
        With myArgs
            .Config = Me
        End With
        RaiseEvent ConfigRead(Me, myArgs)
    End Sub
    ''' <summary>
    ''' Reads the base-rate change cycle into InterestManager: Interval is cast to DateInterval and
    ''' IntervalEinheiten gives the count, so Interval="2" with IntervalEinheiten="6" means six
    ''' months.
    ''' </summary>
    Private Shared Sub ReadTurnus(ByVal xmlRead As XmlReader)
        Dim Values() As String = {"Interval", "IntervalEinheiten"}
        Dim attributeValues As Generic.Dictionary(Of String, String) = xmlTools.ReadAttributes(xmlRead, Values)
        Try
            InterestManager.BaseRateChangeCycle = CType(CInt(attributeValues.Item("Interval")), DateInterval)
            InterestManager.BaseRateChangeCycleUnits = CInt(attributeValues.Item("IntervalEinheiten"))
        Catch ex As Exception
            InterestManager.BaseRateChangeCycle = My.Settings.DefaultEzbCycle
            InterestManager.BaseRateChangeCycleUnits = My.Settings.DefaultEzbCycleUnits
        End Try
    End Sub

    ''' <summary>
    ''' Copies the Betrag and Datum attributes of the current element into the two referenced
    ''' strings, leaving the reader on its attributes for the caller's next Read.
    ''' </summary>
    Private Shared Sub ReadFormats(ByVal xmlRead As XmlReader, ByRef FormBetrag As String, ByRef FormDate As String)
        With xmlRead
            If .AttributeCount > 0 Then
                While .MoveToNextAttribute()
                    ' Attributes with an empty value are skipped, so the previous format stays in
                    ' force.
                    If Not IsNothing(.Name) AndAlso
                        .Name <> "" AndAlso
                        Not IsNothing(.Value) AndAlso
                        .Value <> "" Then
                        Select Case LCase(.Name)
                            Case LCase("Betrag")
                                FormBetrag = .Value
                            Case LCase("Datum")
                                FormDate = .Value
                            Case Else
                                Console.WriteLine("Fehler: ")
                                Console.WriteLine("Attribut: " & .Name & " -> Wert: " & .Value)
                                ' Any other attribute name is treated as a broken file and ends
                                ' XMLReadConfig.
                                Throw New ApplicationException("Fehler in Configuration.ReadFormats: Ungültiges xml-Attribut: " & .Name & ", Wert = " & .Value)
                        End Select
                    End If
                End While
            End If
        End With
    End Sub
    ''' <summary>
    ''' Builds one rate change from the attributes of the current Zinsänderung element and adds it
    ''' to ListBase; an element without attributes adds nothing.
    ''' </summary>
    Private Shared Sub ReadValuesBasiszins(ByVal xmlRead As XmlReader, ByVal ListBase As Generic.SortedList(Of Date, BaseRateDefinition.BaseRate))
        With xmlRead

            If .AttributeCount > 0 Then
                Dim CurrentValue As New BaseRateDefinition.BaseRate()
                'zuerst Satz dann ab!
                While .MoveToNextAttribute()
                    If Not IsNothing(.Name) AndAlso
                        .Name <> "" AndAlso
                        Not IsNothing(.Value) AndAlso
                        .Value <> "" Then
                        Select Case LCase(.Name)
                            Case LCase("GueltigAb")
                                'erzwinge Datumsformat.
                                CurrentValue.GueltigAb = Date.ParseExact(.Value, "dd.MM.yyyy", System.Globalization.CultureInfo.InvariantCulture)
                            Case LCase("Zinssatz")
                                ' erzwinge Dezimalseparator ','
                                CurrentValue.Zinssatz = Decimal.Parse(.Value, New System.Globalization.CultureInfo("de-DE"))
                            Case Else
                                Console.WriteLine("Fehler: ")
                                Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                                Throw New ApplicationException("Fehler in Configuration.ReadValuesBasiszins: Ungültiges xml-Attribut: " & .Name & ", Wert = " & .Value)
                        End Select
                    End If
                End While
                ' Added once all attributes are read; a missing GueltigAb leaves the default Date
                ' as key, and a repeated key throws ArgumentException.
                ListBase.Add(CurrentValue.GueltigAb, CurrentValue)
            End If

        End With
    End Sub

    ''' <summary>
    ''' Puts two fixed sample creditors into _Adressen under the keys DEMO1 and DEMO2; Add throws if
    ''' either key is already present.
    ''' </summary>
    Private Sub LoadDemoGläubiger()
        Dim Demo1 As Adresse = New Adresse("DEMO1")
        With Demo1
            .Kurzname = "DEMO1"
            .Land = "D"
            .Name = "Ehrlich GmbH"
            .Name2 = ""
            .Ort = "Berlin"
            .PLZ = "10000"
            .Strasse = "Musterstraße 1"
            .Vorname = "Ernst"
            .Zeichen = "1007/2013"
        End With
        _Adressen.Add(Demo1.Kurzname, Demo1)

        Dim Demo2 As Adresse = New Adresse("DEMO2")
        With Demo2
            .Kurzname = "DEMO2"
            .Land = "D"
            .Name = "Reich AG"
            .Name2 = ""
            .Ort = "Berlin"
            .PLZ = "10001"
            .Strasse = "Beispielweg 2"
            .Vorname = "Richard"
            .Zeichen = "808/2013"
        End With
        _Adressen.Add(Demo2.Kurzname, Demo2)
    End Sub
    ''' <summary>
    ''' Builds one Adresse of the given kind from the attributes of the current element and stores
    ''' it under its Kurzname.
    ''' </summary>
    Private Sub ReadValuesAdresse(ByVal xmlRead As XmlReader, ByVal WhichAdresse As String)
        With xmlRead
            If .AttributeCount > 0 Then
                Dim CurrentValue As New Adresse(WhichAdresse)
                Dim Key As String = ""
                While .MoveToNextAttribute()
                    If Not IsNothing(.Name) AndAlso
                        .Name <> "" AndAlso
                        Not IsNothing(.Value) AndAlso
                        .Value <> "" Then
                        Select Case LCase(.Name)
                            Case LCase("Kurzname")
                                Key = .Value
                                CurrentValue.Kurzname = .Value
                            Case LCase("ID")
                                CurrentValue.ID = .Value
                            Case LCase("An")
                                CurrentValue.An = .Value
                            Case LCase("Titel")
                                CurrentValue.Titel = .Value
                            Case LCase("Vorname")
                                CurrentValue.Vorname = .Value
                            Case LCase("Name")
                                CurrentValue.Name = .Value
                            Case LCase("Name2")
                                CurrentValue.Name2 = .Value
                            Case LCase("Zusatz")
                                CurrentValue.Zusatz = .Value
                            Case LCase("Strasse")
                                CurrentValue.Strasse = .Value
                            Case LCase("PLZ")
                                CurrentValue.PLZ = .Value
                            Case LCase("Ort")
                                CurrentValue.Ort = .Value
                            Case LCase("Land")
                                CurrentValue.Land = .Value
                            Case LCase("EMail")
                                CurrentValue.EMail = .Value
                            Case LCase("Debitor")
                                CurrentValue.Debitor = .Value
                            ' Unlike the other readers, an unknown attribute is only logged, and
                            ' the address is still kept.
                            Case Else
                                Console.WriteLine("Fehler: ")
                                Console.WriteLine("Feldname: " & .Name & " -> Feldwert: " & .Value)
                        End Select
                    End If
                End While
                ' An address without Kurzname is dropped, as it could not be looked up; a repeated
                ' Kurzname makes Add throw ArgumentException, which ends XMLReadConfig.
                If Key <> "" Then
                    _Adressen.Add(Key, CurrentValue)
                End If
            End If

        End With
    End Sub

    ''' <summary>
    ''' Writes the general configuration to the given file in the element layout XMLReadConfig
    ''' expects, with every setting nested under Einstellungen; the reader ignores that nesting.
    ''' </summary>
    Public Shared Sub XMLWriteConfig(ByVal filename As String)

        ' Create an instance of the System.Text.UnicodeEncoding class to specify
        'the required character encoding to the XmlTextWriter constructor.
        Dim enc As New System.Text.UnicodeEncoding
        ' UnicodeEncoding makes the file UTF-16; an existing file of that name is overwritten.
        Dim xmlWrite As XmlTextWriter = New XmlTextWriter(filename, enc)

        With xmlWrite
            .Formatting = Formatting.Indented
            .Indentation = 4
            .WriteStartDocument()
            .WriteComment("Dieses stellt die Programm-Konfigurationsdatei dar. Sie enthält globale Einstellungen für Formatierungen, Standard-Gläubiger, Hilfedatei, etc.")
            .WriteStartElement("Fa367Config")

            ''' Einstellungen sind zwar allgemeine Werte für alle, dürfen aber zT von den Anwendern überschreiben werden
            'persistente werte mit begin

            'Einstellungen
            .WriteStartElement("Einstellungen")

            'Format
            .WriteStartElement("Format")
            .WriteAttributeString("Betrag", FormatBetrag)
            .WriteAttributeString("Datum", FormatDatum)
            .WriteEndElement() 'Format!

            .WriteStartElement("Dokumente")
            .WriteAttributeString("Pfad", DocumentNewDefaultPath)
            .WriteEndElement() 'Dokumente!

            .WriteStartElement("HelpFile")
            ' Writes the resolved HelpFile path, so a fallback found beside the configuration or
            ' program file becomes an explicit entry, and an empty string is written when no help
            ' file exists.
            .WriteAttributeString("Pfad", HelpFile)
            .WriteEndElement() 'HelpFile!

            ' The reader takes these back; an empty text or an unset method is left out, as the
            ' reader refuses an empty attribute.
            If _DefaultAdresse <> "" Then
                .WriteStartElement("DefaultGläubiger")
                .WriteAttributeString("Kurzname", _DefaultAdresse)
                .WriteEndElement() 'DefaultGläubiger!
            End If
            .WriteStartElement("Nullbeträge")
            ' CStr gives True or False, the form CBool accepts when the file is read back.
            .WriteAttributeString("anzeigen", CStr(DisplayDecZeroes))
            .WriteEndElement() 'Nullbeträge!
            .WriteStartElement("Nullwerte")
            .WriteAttributeString("anzeigen", CStr(DisplayNumZeroes))
            .WriteEndElement() 'Nullwerte!
            If TechnicalInterestChangeText <> "" Then
                .WriteStartElement("TechnischeZinsänderung")
                .WriteAttributeString("Text", TechnicalInterestChangeText)
                .WriteEndElement() 'TechnischeZinsänderung!
            End If
            If DefaultInterestMethod <> 0 Then
                .WriteStartElement("Zinsmethode")
                ' Mirrors the reader: act_act becomes 365 and any other method 360, which reads
                ' back as kfm_30_360.
                .WriteAttributeString("Tage", If(DefaultInterestMethod = Kopfdaten.Zinsmethode.act_act, "365", "360"))
                .WriteEndElement() 'Zinsmethode!
            End If

            'Gläubiger-Adressen
            .WriteStartElement("Adressen")
            .WriteComment("Adressen: Standard-Gläubiger-Adressen (Mandant A, Mandant B, ggf. weitere)")
            Dim Adresse As Adresse
            ' Every attribute is written even when empty; the reader skips empty values, so those
            ' fields come back as a new Adresse leaves them.
            For Each Adresse In _Adressen.Values
                .WriteStartElement("Adresse")
                .WriteAttributeString("Kurzname", Adresse.Kurzname)
                .WriteAttributeString("An", Adresse.An)
                .WriteAttributeString("Titel", Adresse.Titel)
                .WriteAttributeString("Name", Adresse.Name)
                .WriteAttributeString("Name2", Adresse.Name2)
                .WriteAttributeString("Vorname", Adresse.Vorname)
                .WriteAttributeString("Zusatz", Adresse.Zusatz)
                .WriteAttributeString("Strasse", Adresse.Strasse)
                .WriteAttributeString("PLZ", Adresse.PLZ)
                .WriteAttributeString("Ort", Adresse.Ort)
                .WriteAttributeString("Land", Adresse.Land)
                .WriteAttributeString("ID", Adresse.ID)
                .WriteAttributeString("Debitor", Adresse.Debitor)
                .WriteAttributeString("EMail", Adresse.EMail)
                .WriteEndElement() 'Adresse 
            Next
            .WriteEndElement() 'Adressen!

            'Ende der persistenten werte
            .WriteEndElement() 'Einstellungen!

            .WriteEndElement() 'Fa367Config!
            .Close()

        End With
        ' Raised only after the whole file has been written and closed.
        RaiseEvent ConfigWritten()
    End Sub
    ''' <summary>
    ''' Writes the interest file to the given path in the layout XMLReadEZB expects, with everything
    ''' nested inside EzbZinssätze so no element comes before the rate section.
    ''' </summary>
    Public Shared Sub XMLWriteEZB(ByVal filename As String)
        Dim enc As New System.Text.UnicodeEncoding
        Dim xmlWrite As XmlTextWriter = New XmlTextWriter(filename, enc)

        With xmlWrite
            .Formatting = Formatting.Indented
            .Indentation = 4
            .WriteStartDocument()
            .WriteComment("Dieses stellt die zentrale Zinskonfigurationsdatei dar. Sie enthält Zinsänderungen und die globale Einstellungen für Zinsverjährung (Jahre)")
            .WriteStartElement("Fa367Ezb")

            ' EZB-Zinssätze
            .WriteStartElement("EzbZinssätze")
            .WriteComment("Basiszinsänderungen der EZB, davor auch Leitzins, bzw. Diskontsätze.")
            Dim BaseRate As BaseRateDefinition.BaseRate
            ' The rates come from InterestManager.BaseRates, not from _EZBInterestRates, and are
            ' written in that collection's order.
            For Each BaseRate In InterestManager.BaseRates.Values
                .WriteStartElement("Zinsänderung")
                ' Same day.month.year pattern that ReadValuesBasiszins parses exactly.
                .WriteAttributeString("GueltigAb", Format(BaseRate.GueltigAb, "dd.MM.yyyy"))
                ' Two decimals with a comma, so 1.25 is written as 1,25 and 0.1234 as 0,12, which
                ' the German-culture parse reads back.
                .WriteAttributeString("Zinssatz", BaseRate.Zinssatz.ToString("0.00", New System.Globalization.CultureInfo("de-DE")))
                .WriteEndElement() 'Zinsänderung!
            Next
            .WriteComment("Anhand des Turnus wird ermittelt, ob die Änderungs-Einträge auch aktuell sind.")
            ' InterestManager writes its own element into the open EzbZinssätze section, after the
            ' rate changes.
            InterestManager.XmlWriteElement(xmlWrite)

            ' Nested inside EzbZinssätze; XMLReadEZB recognises these two elements wherever they
            ' appear.
            .WriteStartElement("Zinsverjährung")
            .WriteAttributeString("Jahre", CStr(InterestExpiringYears))
            .WriteEndElement() 'Zinsverjährung >--------

            .WriteStartElement("Verzinsungstag")
            ' Stored as the enum's integer, so TagDerZahlung becomes 1.
            .WriteAttributeString("Default", CStr(CInt(DefaultVerzinsungsTag)))
            .WriteEndElement() 'Verzinsungstag >------

            .WriteEndElement() 'EzbZinssätze >-----------
            .WriteEndElement() 'Fa367Ezb >----------
            .Close()
        End With
        RaiseEvent EzbWritten()
    End Sub
#End Region
#End Region


#Region " Application Pfade, standard oder alternativ "
    ''' <summary>
    ''' Name of the subfolder under a documents folder that holds the program's data.
    ''' </summary>
    Friend Shared Function ApplicationSubFolder() As String
        Return "Forderungsaufstellung367"
    End Function
    'Festlegung --------- PROGRAM-ORDNER -----------------
    Friend Shared Function FA367_Application_DefaultFolder() As String
        ' Computed once and cached: an existing Forderungsaufstellung367 folder in the user's
        ' documents wins; otherwise Windows versions with major number 6 or higher use the common
        ' documents folder and older ones the user's documents. The chosen folder is not created
        ' here.
        If _ApplicationFolder = "" Then
            Dim strAppSubFoldersl As String = ApplicationSubFolder()
            If System.IO.Directory.Exists(System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal), strAppSubFoldersl)) Then
                _ApplicationFolder = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal), strAppSubFoldersl)
            Else
                If Environment.OSVersion.Version.Major >= 6 Then    ' für Win 7 ab, Win Vista oder Win7 -> C:Benutzer\Public\Documents
                    _ApplicationFolder = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.CommonDocuments), strAppSubFoldersl)
                Else
                    _ApplicationFolder = System.IO.Path.Combine(System.Environment.GetFolderPath(Environment.SpecialFolder.Personal), strAppSubFoldersl)
                End If
            End If
        End If
        Return _ApplicationFolder
    End Function
    ''' <summary>
    ''' The System subfolder of the application folder, cached after the first call;
    ''' ConfigFileInSystemPath and CopyIniFiles both work from it.
    ''' </summary>
    Friend Shared Function ConfigFolder() As String
        If _ConfigFolder = "" Then
            _ConfigFolder = System.IO.Path.Combine(Configuration.FA367_Application_DefaultFolder(), "System")
        End If
        Return _ConfigFolder
    End Function

    ''' <summary>
    ''' Seeds the System folder with the interest file and two configuration files from the program
    ''' folder, either on request or when that folder does not exist yet; every error is swallowed.
    ''' </summary>
    Public Shared Sub CopyIniFiles(Optional ByVal ForceCopy As Boolean = False)
        Dim strApplicationPath As String = My.Application.Info.DirectoryPath
        Dim strConfigPath As String = Configuration.ConfigFolder

        ' Copying happens when forced or when the System folder does not exist yet.
        If ForceCopy Or Not System.IO.Directory.Exists(strConfigPath) Then
            Dim FromEZBConfigPath As String = System.IO.Path.Combine(strApplicationPath, "EZB.247")
            Dim FromCurrentConfigPath As String = System.IO.Path.Combine(strApplicationPath, Core.Filename_FaConfig247)
            Dim FromCoreConfigPath As String = System.IO.Path.Combine(strApplicationPath, Core.Filename_CoreIni)
            Dim ToEZBConfigPath As String = System.IO.Path.Combine(strConfigPath, "EZB.247")
            Dim ToCurrentConfigPath As String = System.IO.Path.Combine(strConfigPath, Core.Filename_FaConfig247)
            Dim ToCoreConfigPath As String = System.IO.Path.Combine(strConfigPath, Core.Filename_CoreIni)
            If ForceCopy Or Not System.IO.Directory.Exists(strConfigPath) Then
                Try
                    ' CreateDirectory does nothing when the folder already exists.
                    System.IO.Directory.CreateDirectory(strConfigPath)
                    If System.IO.Directory.Exists(strApplicationPath) Then
                        ' Only EZB.247 is checked; if one of the other two files is missing, Copy
                        ' throws, the catch swallows it and the files already copied stay.
                        If System.IO.File.Exists(FromEZBConfigPath) Then
                            ' Overwriting follows ForceCopy; without it the folder has just been
                            ' created, so the target files cannot exist yet.
                            System.IO.File.Copy(FromEZBConfigPath, ToEZBConfigPath, ForceCopy)
                            System.IO.File.Copy(FromCurrentConfigPath, ToCurrentConfigPath, ForceCopy)
                            System.IO.File.Copy(FromCoreConfigPath, ToCoreConfigPath, ForceCopy)
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        End If
    End Sub

#End Region

End Class

End Namespace
