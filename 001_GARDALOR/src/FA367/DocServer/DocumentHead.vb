' Gebuehren holds the known fee values and writes them as one XML element with attributes, then
' one child element for each RvgGebuehr before closing. importRecord turns one positional string
' array into an invoice row. Where the row has no numeric rate, it falls back to the interest
' settings of the document's Hauptforderung. It then derives a file name, a posting type and a
' label from the parsed fields.
Imports GARDALOR.FA367.Toolbox

Namespace FA367.DocServer
''' <summary>
''' Bekannt Werte, die für die Berechnung der Gebühren erforderlich sind
''' </summary>
Public Class Gebuehren
	Implements EVVONEX.DocServer.Interfaces.ISerializable

	Private _document367 As Document

	Public Sub New(doc367 As Document)
		_document367 = doc367
	End Sub

	Public Property Buchungsdatum As Date?
	Public Property Gegenstandswert As Decimal

	Public Property RvgGebuehrenBerechnen As Boolean
	Public Property GkgGebuehrenBerechnen As Boolean

	Public Property RvgGebuehren As List(Of RvgGebuehr)

	Public Property RvgBuchungstext As String
	Public Property RvgKostenSindFestgesetzt As Boolean
	Public Property RvgBetragNetto As Decimal
	Public Property RvgBetragMwSt As Decimal
	Public Property RvgBetragBrutto As Decimal
	Public Property RvgBuchungGUID As String
	''' <summary>
	''' These defaults apply until the caller sets the values, so a new instance writes VAT enabled
	''' at 19.
	''' </summary>
	Public Property RvgMwSt As Boolean = True
	Public Property RvgMwStSatz As Decimal = 19
	Public Property RvgGueltig As String = "RVG Tabelle 2013"
	Public Property GkgGueltig As String = "GKG Tabelle 2014"
	Public Property GkgBuchungGUID As String

	Public Overridable Function getXmlElementName() As String Implements EVVONEX.DocServer.Interfaces.ISerializable.getXmlElementName
		Return "Gebuehren"
	End Function

	''' <summary>
	''' Umschließt, definiert und serialisiert im Besitz befindliche Objekt mittels XML
	''' </summary>
	Public Sub XmlWriteElement(xmlTextWriter As System.Xml.XmlTextWriter) Implements EVVONEX.DocServer.Interfaces.ISerializable.XmlWriteElement

		With xmlTextWriter
			.WriteStartElement(getXmlElementName())
			.WriteAttributeString("Buchungsdatum", Format(Buchungsdatum, "dd.MM.yyyy"))
			.WriteAttributeString("Gegenstandswert", Format(Gegenstandswert, "#0.00"))
			' Booleans and decimals here are converted implicitly to strings, for example True
			' becomes "True", while the neighbouring values use explicit Format patterns.
			.WriteAttributeString("RvgGebuehrenBerechnen", RvgGebuehrenBerechnen)
			.WriteAttributeString("RvgMwSt", RvgMwSt)
			.WriteAttributeString("RvgMwStSatz", RvgMwStSatz)
			.WriteAttributeString("RvgBetragMwSt", RvgBetragMwSt)
			.WriteAttributeString("RvgBetragNetto", RvgBetragNetto)
			.WriteAttributeString("RvgBetragBrutto", RvgBetragBrutto)
			.WriteAttributeString("RvgGueltig", RvgGueltig)
			.WriteAttributeString("GkgGueltig", GkgGueltig)
			' The factor and the GKG amount keep one decimal, for example 12.34 is written as
			' "12.3", whereas Gegenstandswert keeps two.
			.WriteAttributeString("GkgFaktor", Format(GkgFaktor, "0.0"))
			.WriteAttributeString("GkgBetrag", Format(GkgBetrag, "#0.0"))
			.WriteAttributeString("GkgBuchungstext", GkgBuchungstext)
			.WriteAttributeString("GkgBuchungGUID", GkgBuchungGUID)

			' RvgGebuehren has no initializer, so it must be assigned before writing; with
			' Nothing, For Each throws here, after the start element and attributes are already
			' written.
			For Each rvgGebuehr As RvgGebuehr In RvgGebuehren
				rvgGebuehr.XmlWriteElement(xmlTextWriter)
			Next

			.WriteEndElement()
		End With
	End Sub

	Public Property GkGBuchung As Posting
	Public Property RvgBuchung As Posting

	Public Property GkgBetrag As Decimal
	Public Property GkgFaktor As Decimal
	Public Property GkgBuchungstext As String
End Class

Public Class RvgGebuehr
	Implements EVVONEX.DocServer.Interfaces.ISerializable

	Public Property RvgNummer As String
	Public Property RvgBezeichnung As String
	Public Property RvgFaktor As Decimal
	Public Property RvgBasisBetrag As Decimal
	Public Property RvgBetrag As Decimal

	Public Overridable Function getXmlElementName() As String Implements EVVONEX.DocServer.Interfaces.ISerializable.getXmlElementName
		Return "RvgGebuehren"
	End Function

	''' <summary>
	''' Umschließt, definiert und serialisiert im Besitz befindliche Objekt mittels XML
	''' </summary>
	Public Sub XmlWriteElement(xmlTextWriter As System.Xml.XmlTextWriter) Implements EVVONEX.DocServer.Interfaces.ISerializable.XmlWriteElement

		With xmlTextWriter
			.WriteStartElement(getXmlElementName())
			.WriteAttributeString("RvgNummer", RvgNummer)
			.WriteAttributeString("RvgBezeichnung", RvgBezeichnung)
			.WriteAttributeString("RvgFaktor", Format(RvgFaktor, "#0.0"))
			.WriteAttributeString("RvgBasisBetrag", Format(RvgBasisBetrag, "#0.00"))
			.WriteAttributeString("RvgBetrag", Format(RvgBetrag, "#0.00"))
			.WriteEndElement()
		End With

	End Sub
End Class

Public Class importRecord
	Private _doc As Document

	''' <summary>
	''' Fields are read by position: 0 invoice number, 1 debtor name, 2 due date, 3 amount, 4 rate,
	''' 5 interest kind. Each later field is read only when the array reaches that index.
	''' </summary>
	Sub New(record As String(), doc As Document)
		_doc = doc
		If record IsNot Nothing Then
			' Any exception is swallowed, which keeps the fields already assigned and leaves the
			' rest at their defaults.
			Try
				If UBound(record) >= 0 Then
					Me.Rechnungsnummer = record(0)
					If UBound(record) >= 1 Then
						Me.SchuldnerName = record(1)
						If UBound(record) >= 2 Then
							' The due date is set only when the text parses as a date; otherwise
							' Faelligkeit keeps Date's default value.
							If IsDate(record(2)) Then
								Me.Faelligkeit = record(2)
							End If
						End If
						If UBound(record) >= 3 Then
							Dim fv As String = record(3)
							Me.Amount = Toolbox.Tools.XVal(fv)
							If UBound(record) >= 4 AndAlso IsNumeric(record(4)) Then
								Dim val As String = record(4)
								Me.InterestRateValue = Toolbox.Tools.XVal(val)

								If UBound(record) >= 5 Then
									If IsNumeric(record(5)) Then
										fv = record(5)
										Dim zinsart = Toolbox.Tools.XVal(fv)
										' With fields 3 to 5 as "100","5","0" the type is Fixed;
										' "100","0","0" gives None; a kind of "1" gives EZB
										' whatever the rate.
										If zinsart = 0 And Me.InterestRateValue = 0 Then
											Me.InterestType = InterestValue.InterestModeEnum.None
										ElseIf zinsart = 0 Then
											Me.InterestType = InterestValue.InterestModeEnum.Fixed
										Else
											Me.InterestType = InterestValue.InterestModeEnum.EZB
										End If
									End If
								End If
							Else
								' When field 4 is missing or not numeric, for example amount "250"
								' with rate "x", the rate and type come from
								' doc.Head.Hauptforderung; a zero or negative amount such as -50
								' gets rate 0 and None.
								If Me.Amount > 0 Then
									Me.InterestRateValue = doc.Head.Hauptforderung.InterestRateValue
									Me.InterestType = doc.Head.Hauptforderung.InterestType
								Else
									Me.InterestRateValue = 0
									Me.InterestType = InterestValue.InterestModeEnum.None
								End If
							End If
						End If
					End If
				End If
			Catch ex As Exception

			End Try
		End If
	End Sub

	Public Property Document As Document
		Get
			Return _doc
		End Get
		Set(value As Document)
			_doc = value
		End Set
	End Property


	Private _Praefix As String = "Hauptforderung"
	Public Overloads Property Praefix As String
		Get
			Return _Praefix
		End Get
		Set(value As String)
			_Praefix = value
		End Set
	End Property

	Public Property SchuldnerName As String
	Public Property Rechnungsnummer As String
	Public Property Amount As Decimal
	Public Property InterestRateValue As Decimal
	Public Property InterestType As InterestValue.InterestModeEnum
	Public Property Faelligkeit As Date

	Public Function FileName() As String
		' Joins the trimmed invoice number, the debtor name and the due date formatted as
		' yyyy-MM-dd with underscores, then passes the result through ValidFileName.
		Return Toolbox.Tools.ValidFileName(Me.Rechnungsnummer.Trim & "_" & Me.SchuldnerName & "_" & Format(Me.Faelligkeit, "yyyy-MM-dd"))
	End Function

	Public Function Buchungstyp() As PostingEnums.PostingTypeEnum
		' A positive amount means a claim change and a negative one a payment; only a zero amount
		' looks at the interest type.
		If Me.Amount > 0 Then
			Return PostingEnums.PostingTypeEnum.Forderungsänderung
		ElseIf Me.Amount < 0 Then
			Return PostingEnums.PostingTypeEnum.Zahlung
		Else
			' The enum converts to Boolean, so any member whose underlying value is nonzero gives
			' Zinsänderung and zero gives ZinsenBisHeute.
			If Me.InterestType Then
				Return PostingEnums.PostingTypeEnum.Zinsänderung
			Else
				Return PostingEnums.PostingTypeEnum.ZinsenBisHeute
			End If
		End If
	End Function

	Public Function Bezeichnung() As String
		' LTrim removes the leading space left by an empty prefix, for example "", "R1", "X"
		' becomes "R1 X".
		Return LTrim(Me.Praefix.Trim & " " & Me.Rechnungsnummer.Trim & " " & Me.SchuldnerName)
	End Function
End Class
End Namespace
