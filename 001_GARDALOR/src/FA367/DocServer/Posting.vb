' Posting is the abstract base for one booking entry of a Document, holding its type, text, date,
' amount with interest, voucher number, memo and a ReferenceCluster of account references. Most
' setters compare the new value with the stored one. Date, Text and DebitGroup also raise a change
' event whose handler may cancel and restore the old value. Each accepted change goes through
' OnValueChanged, which marks the owning document dirty unless it is loading or the posting is
' Disconnected. Getters for Amount, Date and Text derive display values from the posting type via
' GetBaseType and DatumVersetzen. XmlWriteElement writes the base attributes, then the subclass
' attributes, then the reference groups as child elements.
Imports System.Xml
Imports GARDALOR.FA367.DocServer.Interfaces

Namespace FA367.DocServer
    ''' <summary>
    ''' Subclasses must supply XmlWriteClassAttributes and may rename the XML element through
    ''' getXmlElementName.
    ''' </summary>
    Public MustInherit Class Posting
        Inherits InterestedAmount
        Implements IDatedPosting, ISerializable


        ''' <summary>
        ''' Everything type-dependent is derived from this field on each read, including base type,
        ''' Amount filtering, date shifting, the Text suffix and default references; nothing is
        ''' cached.
        ''' </summary>
        Private _PostingType As PostingEnums.PostingTypeEnum
        ''' <summary>
        ''' the Text must only change by changing the PostingType
        ''' </summary>
        Private _Text As String
        ''' <summary>
        ''' set by change to DebitGroup
        ''' </summary>
        Private _DebitGroup As PostingEnums.PostingDebitGroup
        ''' <summary>
        ''' Filled with a fresh GUID string by NewID during construction; the ID setter and CopyTo
        ''' overwrite it without marking the document dirty.
        ''' </summary>
        Private _GUID As String
        ''' <summary>
        ''' Raw stored date; the Date getter may shift it for display, while DateOriginal, the Text
        ''' suffix and XML output use it unchanged.
        ''' </summary>
        Private _Date As Date
        ''' <summary>
        ''' this Value is only valid for Interest-Changes
        ''' </summary>
        Private _InterestReversingDate As Date

        ''' <summary>
        ''' die dargestellte Referenziertung mode aller Referenzgruppen (alle
        ''' </summary>
        Private _ReferenceCluster As ReferenceCluster

        ''' <summary>
        ''' Memo for user notes
        ''' </summary>
        Private _Memo As String

        ''' <summary>
        ''' May be Nothing for OnValueChanged and SetDefaultValues(doc), but InterestChange postings
        ''' read _Document.Head in DatumVersetzen, and SetDefaultReference passes it on, so those
        ''' paths need a document.
        ''' </summary>
        Private _Document As Document

        ''' <summary>
        ''' sometimes we do not want to change the project (document)
        ''' </summary>
        Private _Disconnected As Boolean

        Private _BelegNummer As String

        ''' <summary>
        ''' Datum, das den Buchungssatz auf eine andere Seite verweist
        ''' </summary>
        Public Property ReminderDate As Date? = Nothing Implements IDatedPosting.ReminderDate

        ''' <summary>
        ''' für die Buchung, um bereits Erstelltes zu kennzeichnen
        ''' </summary>
        Public Property IsTemporary As Boolean = False Implements IDatedPosting.IsTemporary


        Public ReadOnly Property document As Document
            Get
                Return _Document
            End Get
        End Property

        ''' <summary>
        ''' Reports the stored amount only for the Debit, Payment, Reposting, Adjustment and
        ''' InterestManual base types. InterestChange and All report 0, e.g. a Zinsänderung with
        ''' stored 100 reads 0 here, while MyBase.Amount still holds 100.
        ''' </summary>
        Public Overrides Property Amount() As Decimal
            Get
                Select Case PostingBaseType
                    Case PostingEnums.PostingBaseTypeEnum.Debit,
                         PostingEnums.PostingBaseTypeEnum.Payment,
                         PostingEnums.PostingBaseTypeEnum.Reposting,
                         PostingEnums.PostingBaseTypeEnum.Adjustment,
                         PostingEnums.PostingBaseTypeEnum.InterestManual
                        Return MyBase.Amount
                    Case Else
                        Return 0D
                End Select
            End Get
            Set(ByVal Value As Decimal)
                ' Compares against the stored base amount, not the filtered getter, so assigning 0
                ' to an InterestChange posting that stores 100 still changes storage and marks the
                ' document dirty.
                If Value <> MyBase.Amount Then
                    MyBase.Amount = Value
                    OnValueChanged()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Datum des Erkenntnis der Forderung
        ''' </summary>
        Public Property DateDebit As Date?


        Public Overloads Property DateOriginal As Date Implements IDatedPosting.DateOriginal
            Get
                Return _Date
            End Get
            Set(value As Date)
                If value <> _Date Then
                    ' Routed through the Date setter so DateChanged handlers can veto the change;
                    ' after a veto _Date is back to its old value and the comparison is false.
                    [Date] = value
                    If _Date = value Then OnValueChanged()
                End If
            End Set
        End Property

        ''' <summary>
        ''' Buchungsdatum
        ''' </summary>
        Public Overloads Property [Date]() As Date Implements IDatedPosting.Date
            Get
                ' virtual date for display postings
                ' own virtual date for interest changes
                ' these postings will be calculated with one additional day
                If DatumVersetzen() Then
                    ' additional day is calculated in InterestValue.Calc()
                    Dim tmpDate = DateAdd(DateInterval.Day, -1, _Date)
                    ' clear Uhrzeit
                    tmpDate = DateAdd(DateInterval.Hour, -Hour(tmpDate), tmpDate)
                    tmpDate = DateAdd(DateInterval.Minute, -Minute(tmpDate), tmpDate)
                    tmpDate = DateAdd(DateInterval.Second, -Second(tmpDate), tmpDate)
                    ' plus day = (24:00)
                    tmpDate = DateAdd(DateInterval.Hour, 23, tmpDate)
                    tmpDate = DateAdd(DateInterval.Minute, 59, tmpDate)
                    tmpDate = DateAdd(DateInterval.Second, 59, tmpDate)
                    ' Worked case: with Verzinsungstag = TagDerZahlung, an InterestChange stored
                    ' at day D 10:30:00 becomes day D-1 10:30:00, then D-1 00:00:00, then D-1
                    ' 23:59:59, the last second before the payment day.
                    Return tmpDate
                Else
                    If Me.PostingType = PostingEnums.PostingTypeEnum.Zinstitulierung Then
                        Dim tmpDate = _Date
                        tmpDate = DateAdd(DateInterval.Hour, -Hour(tmpDate), tmpDate)
                        tmpDate = DateAdd(DateInterval.Minute, -Minute(tmpDate), tmpDate)
                        tmpDate = DateAdd(DateInterval.Second, -Second(tmpDate), tmpDate)
                        ' Zinstitulierung keeps its own day but is moved to 18:00:00, e.g. day D
                        ' 10:30 becomes day D 18:00.
                        tmpDate = DateAdd(DateInterval.Hour, 18, tmpDate)

                        Return tmpDate
                    ElseIf Me.PostingType = PostingEnums.PostingTypeEnum.ZinsenHFManuell _
                        Or Me.PostingType = PostingEnums.PostingTypeEnum.ZinsenKostenManuell Then
                        Dim tmpDate = _Date
                        tmpDate = DateAdd(DateInterval.Hour, -Hour(tmpDate), tmpDate)
                        tmpDate = DateAdd(DateInterval.Minute, -Minute(tmpDate), tmpDate)
                        tmpDate = DateAdd(DateInterval.Second, -Second(tmpDate), tmpDate)
                        ' The two manual interest types are moved to 12:00:00 on their own day, so
                        ' on the same day they come before a Zinstitulierung at 18:00.
                        tmpDate = DateAdd(DateInterval.Hour, 12, tmpDate)

                        Return tmpDate
                    End If
                    ' Every other type, and an InterestChange when the head setting differs,
                    ' returns the stored date including its time of day.
                    Return _Date
                End If
            End Get
            Set(ByVal Value As Date)
                ' Compares with the raw _Date, not the shifted display value, so writing back what
                ' the getter returned for a shifted posting changes the stored date; use
                ' DateOriginal to read the stored value.
                If Value <> _Date Then
                    Dim eventargs As New PostingEventArgs.PostingChangedEventArgs(Of Date)
                    eventargs.OldValue = _Date
                    eventargs.NewValue = Value
                    eventargs.Cancelled = False
                    ' The new value is stored before the event so handlers see the posting in its
                    ' changed state; a cancelling handler restores OldValue and the dirty marking
                    ' is skipped.
                    _Date = Value
                    RaiseEvent DateChanged(Me, eventargs)
                    If eventargs.Cancelled Then
                        _Date = eventargs.OldValue
                        Exit Property
                    End If
                    OnValueChanged()
                End If
            End Set
        End Property

        ''' <summary>
        ''' DateChanged passes the sender. TextChanged and DebitGroupChanged pass only the args, so
        ''' their handlers must know the posting by other means.
        ''' </summary>
        Friend Event DateChanged(sender As Object, e As PostingEventArgs.PostingChangedEventArgs(Of Date)) Implements IDatedPosting.DateChanged

        Friend Event TextChanged(e As PostingEventArgs.PostingChangedEventArgs(Of String))
        Friend Event DebitGroupChanged(e As PostingEventArgs.PostingChangedEventArgs(Of PostingEnums.PostingDebitGroup))
        Friend Event AmountChanged(sender As Object, e As PostingEventArgs.PostingChangedEventArgs(Of Decimal)) Implements IPosting.AmountChanged

        Public Property InterestReversingDate As Date
            Get
                Return _InterestReversingDate
            End Get
            Set(ByVal Value As Date)
                ' Equal values return early, so repeated assignments do not dirty the document.
                If _InterestReversingDate = Value Then Return
                _InterestReversingDate = Value
                OnValueChanged()
            End Set
        End Property

        Public Property ID As String Implements IIdentified.ID
            Get
                Return _GUID
            End Get
            Set(value As String)
                ' No comparison or OnValueChanged here, so reassigning the ID never marks the
                ' document dirty.
                _GUID = value
            End Set
        End Property

        ''' <summary>
        ''' erzeugt einen Buchungssatz für einer Buchung ohne Referenzen
        ''' </summary>
        ''' <param name="doc"></param>
        Friend Sub New(doc As Document)
            ' Order matters: the document is stored first so later dirty checks can see it. A new
            ' GUID is assigned, the cluster is created with this posting as owner, and inherited
            ' interest changes are wired to OnValueChanged.
            MyBase.New()
            _Document = doc
            NewID()
            _ReferenceCluster = New ReferenceCluster(Me)
            AddHandler InterestChanged, AddressOf mybase_InterestChanged
        End Sub

        Private Sub mybase_InterestChanged(sender As Object, e As EventArgs)
            ' Interest rate or type changes made through the base class reach the document's dirty
            ' flag only through this handler.
            OnValueChanged()
        End Sub

#Region "functions loading a posting from xml-file"

        ''' <summary>
        ''' create an empty posting with all subordinated default Values: Date, Interest (for PostingType)
        ''' </summary>
        ''' <param name="SetDefValues"></param>
        ''' <param name="doc"></param>
        Friend Sub New(SetDefValues As Boolean, doc As Document)
            ' When this runs, PostingType still holds its zero value, so SetDefaultValues(doc)
            ' always sets the date. It copies head interest defaults only if that zero value is
            ' one of the types it matches.
            Me.New(doc)
            If SetDefValues Then
                SetDefaultValues(doc)
            End If
        End Sub

        ''' <summary>
        ''' erzeuge einen neue Buchungssatz mit defaultvalues
        ''' </summary>
        ''' <param name="iAmount"></param>
        ''' <param name="doc">das dokument</param>
        Friend Sub New(iAmount As InterestedAmount, doc As Document)
            Me.New(doc)
            ' Copies amount, rate and type from iAmount but sets no date, so _Date stays at the
            ' Date type's default until assigned.
            SetDefaultValues(iAmount)
        End Sub

#End Region
#Region "Properties"
        Public Property ReferencesDirty As Boolean
            Get
                ' A missing cluster reads as not dirty, and assigning to it is silently ignored.
                If _ReferenceCluster Is Nothing Then Return False
                Return _ReferenceCluster.ReferencesDirty
            End Get
            Set(value As Boolean)
                If _ReferenceCluster Is Nothing Then Return
                _ReferenceCluster.ReferencesDirty = value
            End Set
        End Property

#End Region

        Private Sub OnValueChanged()
            ' Three guards apply in order: no document, a document still loading, or a
            ' Disconnected posting each suppress SetDirty, so edits made while loading from file
            ' do not count as user changes.
            If Not _Document Is Nothing Then
                If Not _Document.isLoading Then
                    If Not Me.Disconnected Then
                        _Document.SetDirty()
                    End If
                End If
            End If
        End Sub
        Public Property Disconnected As Boolean
            Get
                Return _Disconnected
            End Get
            Set(ByVal Value As Boolean)
                ' Changing this flag does not itself mark the document dirty.
                _Disconnected = Value
            End Set
        End Property

        Protected Overrides Sub OnInterestRateDisplay(ByRef DisplayNullInterest As Boolean)
            ' The base class decides first. These three debit types can only turn the flag on, so
            ' a true from the base is never reset here.
            MyBase.OnInterestRateDisplay(DisplayNullInterest)

            Select Case Me.PostingType
                Case PostingEnums.PostingTypeEnum.Forderungsänderung,
                     PostingEnums.PostingTypeEnum.festgesetzteKosten,
                     PostingEnums.PostingTypeEnum.verzinsteKosten
                    DisplayNullInterest = True
            End Select
        End Sub


#Region "Functions and Handlers "
        ''' <summary>
        ''' check, ob Datum anzupassen 
        ''' Istbuchtag_Fall3 und typ = Zinsänderung oder 
        ''' Fall2 und typ -and laufender Tag und Zinsänderung 
        ''' </summary>
        ''' <returns></returns>
        ''' <remarks></remarks>
        Private Function DatumVersetzen() As Boolean
            ' 1) Buchungswert bei Zinsänderung
            ' 2) ZeDaten aktuzalisieren
            ' vor Änderung waren größere Bedingungen jetzt reicht nur der Verzinsungstag = Tag der Zahlung
            If PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestChange _
            AndAlso _Document.Head.Verzinsungstag = Configuration.VerzinsungsTag.TagDerZahlung Then
                ' True only for the InterestChange base type when the head's Verzinsungstag is
                ' TagDerZahlung; the Date and Text getters both use this test, so the shifted date
                ' and the date suffix appear together.
                Return True
            End If

            Return False
        End Function


        ''' <summary>
        ''' corresponding type of Interest Value (same value!)
        ''' </summary>
        ''' <returns></returns>
        Public Function ToInterestValue() As InterestValue
            ' Carries only interest type and rate; amount, date and references are not
            ' transferred.
            Return New InterestValue() With {
                .InterestType = Me.InterestType,
                .InterestRateValue = Me.InterestRateValue
           }
        End Function


        ''' <summary>
        ''' corresponding type of Interest Value (same value!)
        ''' </summary>
        ''' <returns></returns>
        Public Function ToInterestedAmount() As InterestedAmount
            ' Uses the filtered Amount getter, so for InterestChange or All postings the result's
            ' amount is 0 even if a value is stored.
            Return New InterestedAmount() With {
                .InterestType = Me.InterestType,
                .InterestRateValue = Me.InterestRateValue,
                .Amount = Me.Amount
              }
        End Function

        Public ReadOnly Property TextOriginal() As String Implements IPosting.TextOriginal
            Get
                ' Raw text without the date suffix that the Text getter may append.
                Return _Text
            End Get
        End Property
        Public Property BelegNummer() As String
            Get
                Return _BelegNummer
            End Get
            Set
                ' VB string comparison treats Nothing and "" as equal, so changing between them
                ' does not count as a change.
                If Value <> _BelegNummer Then
                    _BelegNummer = Value
                    OnValueChanged()
                End If
            End Set
        End Property
        Public Property Memo() As String
            Get
                Return _Memo
            End Get
            Set
                If Value <> _Memo Then
                    _Memo = Value
                    OnValueChanged()
                End If
            End Set
        End Property

        Public Overloads Property Text() As String Implements IPosting.Text
            Get
                ' For a shifted InterestChange the suffix shows the stored date, i.e. the payment
                ' day, while the Date getter shows the previous day at 23:59:59.
                If DatumVersetzen() Then
                    Return _Text & " (" & Format(_Date, "dd.MM.yyyy") & ")"
                Else
                    Return _Text
                End If
            End Get
            Set(ByVal Value As String)
                ' Compares with raw _Text, so writing back a displayed text that carries the date
                ' suffix stores the suffix as part of the text.
                If Value <> _Text Then
                    Dim eventargs As New PostingEventArgs.PostingChangedEventArgs(Of String)
                    eventargs.OldValue = _Text
                    eventargs.NewValue = Value
                    eventargs.Cancelled = False
                    _Text = Value
                    RaiseEvent TextChanged(eventargs)
                    If eventargs.Cancelled Then
                        _Text = eventargs.OldValue
                        Exit Property
                    End If
                    OnValueChanged()
                End If
            End Set
        End Property
        Public ReadOnly Property PostingBaseType() As PostingEnums.PostingBaseTypeEnum Implements IPosting.PostingBaseType
            Get
                ' Recomputed from _PostingType on every read.
                Return GetBaseType(_PostingType)
            End Get
        End Property

        ''' <summary>
        ''' return PostingBase Type for PostingType (pType)
        ''' </summary>
        ''' <param name="pType"></param>
        ''' <returns></returns>
        Public Shared Function GetBaseType(pType As PostingEnums.PostingTypeEnum) As PostingEnums.PostingBaseTypeEnum
            ' Maps each posting type to its base type; None and ZinsenBisHeute both map to All.
            ' Any unlisted value shows a message box naming the value and its number.
            Select Case pType

                Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                    PostingEnums.PostingTypeEnum.Forderungsänderung,
                    PostingEnums.PostingTypeEnum.verzinsteKosten,
                    PostingEnums.PostingTypeEnum.unverzinslicheKosten
                    Return PostingEnums.PostingBaseTypeEnum.Debit

                Case PostingEnums.PostingTypeEnum.Zahlung,
                    PostingEnums.PostingTypeEnum.ZahlungAufHF
                    Return PostingEnums.PostingBaseTypeEnum.Payment

                Case PostingEnums.PostingTypeEnum.Zinstitulierung
                    Return (PostingEnums.PostingBaseTypeEnum.Reposting)

                Case PostingEnums.PostingTypeEnum.Zinsverjährung
                    Return (PostingEnums.PostingBaseTypeEnum.Adjustment)

                Case PostingEnums.PostingTypeEnum.Zinsänderung
                    Return (PostingEnums.PostingBaseTypeEnum.InterestChange)

                Case PostingEnums.PostingTypeEnum.ZinsenBisHeute, PostingEnums.PostingTypeEnum.None
                    Return (PostingEnums.PostingBaseTypeEnum.All)
                Case PostingEnums.PostingTypeEnum.ZinsenHFManuell,
                     PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                    Return (PostingEnums.PostingBaseTypeEnum.InterestManual)

                Case Else
                    MsgBox("interner Fehler in Posting.GetBaseType: Fehlerhafter Wert: " & pType.ToString() & " {" & CInt(pType) & "}")
            End Select
        End Function

        Public Property PostingType() As PostingEnums.PostingTypeEnum Implements IPosting.PostingType
            Get
                Return _PostingType
            End Get
            Set
                ' Only marks the document dirty; text, debit group, interest and references are
                ' left as they are, so call SetDefaultReference afterwards if references should
                ' follow the new type.
                If Value = _PostingType Then Exit Property
                _PostingType = Value
                OnValueChanged()
            End Set
        End Property

        Public Property DebitGroup() As PostingEnums.PostingDebitGroup Implements IPosting.DebitGroup
            Get
                Return _DebitGroup
            End Get
            Set(ByVal Value As PostingEnums.PostingDebitGroup)
                ' Same cancellable pattern as Date and Text: store first, raise DebitGroupChanged,
                ' and restore the old value if a handler cancelled.
                If _DebitGroup = Value Then Exit Property
                Dim eventargs As New PostingEventArgs.PostingChangedEventArgs(Of PostingEnums.PostingDebitGroup)
                eventargs.OldValue = _DebitGroup
                eventargs.NewValue = Value
                eventargs.Cancelled = False


                _DebitGroup = Value

                RaiseEvent DebitGroupChanged(eventargs)
                If eventargs.Cancelled Then
                    _DebitGroup = eventargs.OldValue
                    Exit Property
                End If

                OnValueChanged()

            End Set
        End Property



        ''' <summary>
        ''' set defaultValues des Buchungssatzes: Interest, Amount, except Date and LiquidDate
        ''' </summary>
        ''' <param name="betrag"></param>
        Public Overloads Sub SetDefaultValues(Optional betrag As InterestedAmount = Nothing)
            ' Nothing leaves the posting unchanged. The amount is written to MyBase directly,
            ' bypassing the Amount setter and its dirty check.
            If Not betrag Is Nothing Then

                MyBase.Amount = betrag.Amount
                Me.InterestRateValue = betrag.InterestRateValue
                Me.InterestType = betrag.InterestType

            End If
        End Sub

        Public Overloads Sub SetDefaultValues(doc As Document)

            ' standard date is last Date
            If doc IsNot Nothing AndAlso doc.LastDate().HasValue Then
                [Date] = doc.LastDate().Value
            Else
                [Date] = Today
            End If
            If doc IsNot Nothing Then
                ' setting interest value from document.head
                Select Case Me.PostingType
                    ' Zinstitulierung and Forderungsänderung take rate and interest mode from the
                    ' head's Hauptforderung; the Exit Sub lines only skip the remaining cases.
                    Case PostingEnums.PostingTypeEnum.Zinstitulierung,
                        PostingEnums.PostingTypeEnum.Forderungsänderung
                        ' default Interest Rate/Date is Haupt-Forderungent Interest rate/Date
                        Me.InterestRateValue = doc.Head.Hauptforderung.InterestRateValue
                        Me.InterestType = doc.Head.Hauptforderung.InterestType
                        Exit Sub
                    ' Both cost types default to the head's festgesetzteKosten rate and mode;
                    ' other types keep whatever interest they already have.
                    Case PostingEnums.PostingTypeEnum.festgesetzteKosten,
                          PostingEnums.PostingTypeEnum.verzinsteKosten
                        ' default Interest Rate/Date is festgelegte Kosten Interest rate/Date
                        Me.InterestRateValue = doc.Head.festgesetzteKosten.InterestRateValue
                        Me.InterestType = doc.Head.festgesetzteKosten.InterestType
                        Exit Sub
                    Case Else
                End Select

            End If

        End Sub

        ''' <summary>
        ''' Create a new guid for posting
        ''' </summary>
        Public Sub NewID()
            ' Produces a new random GUID in the standard hyphenated 36-character text form; CopyTo
            ' overwrites the target's ID with this posting's ID.
            _GUID = System.Guid.NewGuid.ToString
        End Sub

        ''' <summary>
        ''' decides, if posting is referring to other postings or not
        ''' </summary>
        ''' <returns></returns>
        Public Overridable Function IsReferring() As Boolean
            ' Both classification tests defer to PostingEnums by PostingType and are Overridable
            ' so subclasses can answer differently.
            Return PostingEnums.IsReferring(Me.PostingType)
        End Function

        ''' <summary>
        ''' decides, if posting brings up new values (are not included in the display of intereseted Values.
        ''' </summary>
        ''' <returns></returns>
        Public Overridable Function IsInterested() As Boolean
            Return PostingEnums.IsInterested(Me.PostingType)
        End Function

        ''' <summary>
        ''' user friendly description of the PostingType
        ''' </summary>
        ''' <returns></returns>
        Public Function PostingTypeDisplay() As String
            Return PostingEnums.PostingTypeDisplay(Me.PostingType)
        End Function


        ''' <summary>
        ''' description of the PostingType for XML Content
        ''' </summary>
        ''' <returns></returns>
        Public Function PostingTypeXML() As String
            Return PostingEnums.PostingTypeXML(Me.PostingType)
        End Function

        Public Function CopyTo(ByRef ToPosting As Posting) As Posting
            ' Date and Amount go through the target's setters, so its DateChanged handlers may
            ' veto and its document may be marked dirty. Type, GUID, debit group and text are
            ' written to fields directly, so their events do not fire.
            With ToPosting
                .Date = _Date
                .DateDebit = DateDebit

                ToPosting._PostingType = _PostingType
                ToPosting._GUID = _GUID
                ' Uses the stored base amount, so a filtered-to-zero type still copies its real
                ' stored value.
                .Amount = MyBase.Amount
                ToPosting._DebitGroup = _DebitGroup
                ToPosting._Text = _Text
                .InterestType = InterestType
                .InterestRateValue = InterestRateValue
                ' copy reference cluster
                ToPosting._ReferenceCluster = _ReferenceCluster.Clone(ToPosting)
                ToPosting.ReferencesDirty = False
            End With
            Return ToPosting
        End Function

#End Region

#Region "Serializable Interface"
        ''' <summary>
        ''' for xml-serialialization: fills xmlWriter
        ''' </summary>
        ''' <param name="xmlTextWriter"></param>
        Friend Sub XmlWriteElement(xmlTextWriter As Xml.XmlTextWriter) Implements ISerializable.XmlWriteElement

            ' Write first the startElement and attributes of the posting
            With xmlTextWriter
                ' Dates are written as dd.MM.yyyy and numbers with VB Format, which uses the
                ' current culture's separators: Betrag 1234.5 becomes 1,234.50 under en-US and
                ' 1.234,50 under de-DE, and Zinssatz 5 becomes 5.00 or 5,00.
                .WriteStartElement(getXmlElementName)
                .WriteAttributeString("ID", Me.ID)
                .WriteAttributeString("BuchungsTyp", PostingEnums.PostingTypeXML(PostingType))
                .WriteAttributeString("Datum", Format(_Date, "dd.MM.yyyy"))
                .WriteAttributeString("Bezeichnung", _Text)
                .WriteAttributeString("Zinssatz", Format(InterestRateValue, "0.00"))
                ' EZB and NONE are written by name; any other interest mode is written as FIXED.
                If InterestType = InterestValue.InterestModeEnum.EZB Then
                    .WriteAttributeString("Zinsmodus", "EZB")
                ElseIf InterestType = InterestValue.InterestModeEnum.NONE Then
                    .WriteAttributeString("Zinsmodus", "NONE")
                Else
                    .WriteAttributeString("Zinsmodus", "FIXED")
                End If
                ' Written from the filtered Amount getter, so InterestChange and All postings
                ' store 0.00 here regardless of their stored base amount.
                .WriteAttributeString("Betrag", Format(Amount, "#,##0.00"))
                .WriteAttributeString("BelegNummer", _BelegNummer)
                ' ForderungsDatum and Erinnerung are written only when set; an absent attribute
                ' stands for no value.
                If DateDebit.HasValue Then
                    .WriteAttributeString("ForderungsDatum", Format(DateDebit.Value, "dd.MM.yyyy"))
                End If
                If Me.ReminderDate.HasValue Then
                    If ReminderDate.HasValue Then .WriteAttributeString("Erinnerung", Format(ReminderDate.Value, "dd.MM.yyyy"))
                End If
                .WriteAttributeString("Memo", Me._Memo)

                ' now the subclasses attributes
                XmlWriteClassAttributes(xmlTextWriter)

                ' Reference groups are written as child elements after all attributes, including
                ' the subclass ones. XmlWriter rejects attributes once child content has started,
                ' which is why XmlWriteClassAttributes runs first and must not close the element.
                For Each refG As ReferenceGroup In Me._ReferenceCluster.GetReferenceGroups()
                    refG.XmlWriteElement(xmlTextWriter)
                Next

                ' Closes the element opened with getXmlElementName, so the subclass and
                ' reference-group writers must leave the element stack balanced.
                .WriteEndElement()
            End With
        End Sub


        ''' <summary>
        ''' to be overridden in subclasses for writing non-base class attributes
        ''' must not write an EndElement
        ''' </summary>
        ''' <param name="xmlTextWriter"></param>
        Protected Friend MustOverride Sub XmlWriteClassAttributes(xmlTextWriter As Xml.XmlTextWriter)

        ''' <summary>
        ''' elementName for xml-serialisation
        ''' may be overridden in subclasses to write correct class-name
        ''' </summary>
        ''' <returns></returns>
        Public Overridable Function getXmlElementName() As String Implements ISerializable.getXmlElementName
            ' Base element name; subclasses override it to mark their own class in the file.
            Return "Buchung"
        End Function

#End Region

#Region "POSTING REFERENCES"
        ''' <summary>
        ''' List of referenced integer with date to actual
        ''' !!!! normally should be only one forderung referenced
        ''' </summary>
        ''' <remarks></remarks>
        Public Function GetReferenceCluster() As ReferenceCluster Implements IDatedPosting.GetReferenceCluster
            ' Returns the posting's own cluster object. ClearReferenceGroups later swaps in a new
            ' one, so a caller holding this one will not see later changes.
            Return _ReferenceCluster
        End Function

        Public Function RemovePostReferencesTo(debitPost As JournalPosting) As Integer Implements IDatedPosting.RemovePostReferencesTo
            ' Passes the cluster's result through unchanged.
            Return Me._ReferenceCluster.RemovePostReferenceTo(debitPost)
        End Function


        Friend Sub RefreshReferences()

        End Sub

        ''' <summary>
        ''' add new REference Group 
        ''' </summary>
        ''' <param name="doc367">document DOC367</param>
        Public Function AddReferenceGroup(doc367 As Document, group As AccountGroup.AccountGroupEnum) As ReferenceGroup
            ' The new group is bound to doc367's AccountManager, so doc367 must not be Nothing.
            Dim refGroup As New ReferenceGroup(doc367.AccountManager, group)
            Me.AddReferenceGroup(refGroup)
            Return refGroup
        End Function

        Public Sub ClearReferenceGroups()
            ' Replaces the cluster with a fresh empty one owned by this posting, instead of
            ' emptying the existing object.
            Me._ReferenceCluster = New ReferenceCluster(Me)
        End Sub

        ''' <summary>
        ''' adds the reference group to references
        ''' </summary>
        ''' <param name="RefGroup">ReferenzGroup to add</param>
        Public Sub AddReferenceGroup(RefGroup As ReferenceGroup)
            Me._ReferenceCluster.AddReferenceGroup(RefGroup)
        End Sub

        Public Function AddReference(doc367 As Document, group As AccountGroup.AccountGroupEnum, Account As Account) As ReferenceGroup.Reference
            Dim refG As ReferenceGroup
            ' Find-or-create at both levels: the group for the account's group, then the reference
            ' for the account key.
            refG = Me._ReferenceCluster.GetReferenceGroup(group)

            If refG Is Nothing Then
                refG = Me._ReferenceCluster.AddReferenceGroup(doc367.AccountManager, group)
            End If
            Dim referenzGruppe As ReferenceGroup.Reference = refG.GetReference(Account.Key)
            ' A new reference takes the account's key and date with amount 0D; an existing one is
            ' returned unchanged, so repeated calls do not add duplicates.
            If referenzGruppe Is Nothing Then referenzGruppe = refG.AddReference(Account.Key, Account.Date, 0D)

            Return referenzGruppe

        End Function

        Public Sub RemoveReference(acc As Account)
            ' Both overloads remove by the account key's group and the key itself, so a Reference
            ' and its Account resolve to the same removal.
            Me._ReferenceCluster.RemoveReference(acc.Key.Group, acc.Key)
        End Sub

        Public Sub RemoveReference(ref As ReferenceGroup.Reference)
            Me._ReferenceCluster.RemoveReference(ref.AccountKey.Group, ref.AccountKey)
        End Sub


        Public Sub RemoveAllReferences()
            _ReferenceCluster.RemoveAllReferences()
        End Sub

        ''' <summary>
        '''  sets the Default-Reference of a Posting depending on PostingType 
        ''' </summary>
        Public Sub SetDefaultReference()
            ' Only InterestManual postings are touched: their references are cleared and one empty
            ' group is added. ZinsenHFManuell gets MainDebitInterest and ZinsenKostenManuell gets
            ' CostInterest; other types keep their references.
            If Me.PostingBaseType = PostingEnums.PostingBaseTypeEnum.InterestManual Then
                _ReferenceCluster.RemoveAllReferences()
                Select Case Me.PostingType
                    Case PostingEnums.PostingTypeEnum.ZinsenHFManuell
                        AddReferenceGroup(_Document, AccountGroup.AccountGroupEnum.MainDebitInterest)

                    Case PostingEnums.PostingTypeEnum.ZinsenKostenManuell
                        AddReferenceGroup(_Document, AccountGroup.AccountGroupEnum.CostInterest)
                End Select
            End If
        End Sub


        Public Sub RemoveReferenceGroup(refg As ReferenceGroup)
            _ReferenceCluster.RemoveReferenceGroup(refg)
        End Sub


        ''' <summary>
        ''' create a reference list of referenced accounts
        ''' </summary>
        ''' <returns></returns>
        Public Function ReferenceGroupDisplay() As String
            ' only display for postings, that references debit postings
            Return _ReferenceCluster.ReferenceGroupDisplay()
        End Function


        ''' <summary>
        ''' Returns whatever list the cluster provides; ReferenceMode and XmlWriteElement read the
        ''' groups through the same cluster call.
        ''' </summary>
        Public Function GetReferenceGroups() As List(Of ReferenceGroup)
            Return Me._ReferenceCluster.GetReferenceGroups()

        End Function

        ''' <summary>
        ''' returns the ReferencesMode of the Posting
        ''' </summary>
        ''' <returns></returns>
        Public Function ReferenceMode() As ReferenceGroup.ReferenceMode
            ' With no groups the posting counts as referring to All; otherwise only the first
            ' group's Mode is used, and the modes of later groups are ignored.
            If _ReferenceCluster.GetReferenceGroups().Count = 0 Then
                Return ReferenceGroup.ReferenceMode.All
            Else
                Return _ReferenceCluster.GetReferenceGroups()(0).Mode
            End If
        End Function
#End Region

    End Class

End Namespace
