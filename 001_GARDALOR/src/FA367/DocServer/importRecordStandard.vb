' Builds one import record from a DataRow, using a configuration that maps logical columns (date,
' amount, interest, text) to source column names. From the values read, it derives the posting
' type and interest defaults. Reading is strictly nested: without a mapped date column nothing is
' read, and without a mapped amount column the text and interest stay unset. Buchungstyp
' classifies the record from Text, Amount, InterestRateValue and InterestType. The constructor
' calls it to decide whether interest comes from the document head's claim or fixed-cost settings.
Imports GARDALOR.FA367.Toolbox
Namespace FA367.DocServer
Public Class importRecordStandard
    Private _doc As Document
    Private _Text As String
    Private _Amount As Decimal
    Private _InterestRateValue As Decimal
    Private _InterestType As InterestValue.InterestModeEnum
    Private _Faelligkeit As Date


    ''' <summary>
    ''' config must not be Nothing when dr is set, because its column map is read first. A Nothing
    ''' dr yields a record with every field at its default apart from the document.
    ''' </summary>
    Public Sub New(dr As DataRow, doc As Document, config As importConfiguration)
        _doc = doc
        Dim inputColName = ""
        If dr IsNot Nothing Then
            ' Empty cells read as empty text. Any other exception while reading the row leaves the
            ' record without a due date, so it is not imported.
            Try
                ' -- Spalten, die zu füllen sind ---------------
                If config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.DateColumn) Then
                    inputColName = config.ColumnDefinitions(importConfiguration.importColumnEnum.DateColumn)
                    ' A non-date cell leaves Faelligkeit at Date's default value, but the
                    ' remaining columns are still read.
                    If IsDate(dr(inputColName)) Then
                        Faelligkeit = CDate(dr(inputColName))
                    End If
                    If config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.AmountColumn) Then
                        inputColName = config.ColumnDefinitions(importConfiguration.importColumnEnum.AmountColumn)
                        Dim inputVal As String = dr(inputColName).ToString
                        Amount = 0
                        ' A non-numeric cell gives 0; numeric text is converted through Tools.XVal
                        ' before CDec.
                        If IsNumeric(dr(inputColName)) Then
                            Amount = CDec(Toolbox.Tools.XVal(inputVal))
                        End If
                        ' Reset before the optional interest column is read, so a record without
                        ' that column starts with no interest.
                        InterestRateValue = 0
                        InterestType = InterestValue.InterestModeEnum.None
                        If config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.InterestColumn) Then
                            inputColName = config.ColumnDefinitions(importConfiguration.importColumnEnum.InterestColumn)
                            ' Percent signs and surrounding blanks are removed first, so "5 %"
                            ' becomes "5". InterestType is never read from the row and stays None
                            ' at this point.
                            Dim inputValIntR As String = dr(inputColName).ToString.Replace("%", "").Trim()
                            If IsNumeric(inputValIntR) Then
                                InterestRateValue = Toolbox.Tools.XVal(inputValIntR)
                            End If
                        End If

                        If config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.TextColumn) Then
                            inputColName = config.ColumnDefinitions(importConfiguration.importColumnEnum.TextColumn)
                            Dim inputeValText As String = dr(inputColName).ToString
                            Text = CStr(inputeValText)
                        End If
                        ' Only positive claim or fixed-cost records receive interest defaults.
                        ' Buchungstyp depends on the Text and interest rate just read, so both
                        ' must be set before this test.
                        If Me.Buchungstyp = PostingTypeEnum.Forderungsänderung Or Me.Buchungstyp = PostingTypeEnum.festgesetzteKosten Then
                            If Amount <> 0 Then
                                ' With no rate in the row, the head defaults are used only when
                                ' the configuration has no interest column at all; a mapped but
                                ' empty or zero interest cell keeps the record interest-free.
                                If InterestRateValue = 0 Then
                                    InterestRateValue = 0
                                    InterestType = InterestValue.InterestModeEnum.None
                                    If Not config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.InterestColumn) Then
                                        If Me.Buchungstyp = PostingTypeEnum.Forderungsänderung Then
                                            InterestRateValue = doc.Head.Hauptforderung.InterestRateValue
                                            InterestType = doc.Head.Hauptforderung.InterestType
                                        ElseIf Me.Buchungstyp = PostingTypeEnum.festgesetzteKosten Then
                                            InterestRateValue = doc.Head.festgesetzteKosten.InterestRateValue
                                            InterestType = doc.Head.festgesetzteKosten.InterestType
                                        End If
                                    End If
                                Else
                                    ' A rate from the row with no interest type takes only the
                                    ' type from the head settings and keeps the row's rate.
                                    If InterestType = InterestValue.InterestModeEnum.None Then
                                        If config.ColumnDefinitions.ContainsKey(importConfiguration.importColumnEnum.InterestColumn) Then
                                            If Me.Buchungstyp = PostingTypeEnum.Forderungsänderung Then
                                                InterestType = doc.Head.Hauptforderung.InterestType
                                            ElseIf Me.Buchungstyp = PostingTypeEnum.festgesetzteKosten Then
                                                InterestType = doc.Head.festgesetzteKosten.InterestType
                                            End If
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Catch ex As Exception
                ' Assigning Nothing to a Date sets its default value; fields already read keep
                ' their values.
                Faelligkeit = Nothing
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
    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(ByVal value As String)
            _Text = value
        End Set
    End Property
    Public Property Amount As Decimal
        Get
            Return _Amount
        End Get
        Set(value As Decimal)
            _Amount = value
        End Set
    End Property
    Public Property InterestRateValue As Decimal
        Get
            Return _InterestRateValue
        End Get
        Set(ByVal value As Decimal)
            _InterestRateValue = value
        End Set
    End Property
    Public Property InterestType As InterestValue.InterestModeEnum
        Get
            Return _InterestType
        End Get
        Set(ByVal value As InterestValue.InterestModeEnum)
            _InterestType = value
        End Set
    End Property
    Public Property Faelligkeit As Date
        Get
            Return _Faelligkeit
        End Get
        Set(value As Date)
            _Faelligkeit = value
        End Set
    End Property
    ''' <summary>
    ''' For positive amounts, "rechnung", "forderung" or "vertrag" win over "kosten", so
    ''' "Kostenrechnung" with amount 100 becomes Forderungsänderung. "kosten" alone gives
    ''' festgesetzteKosten only with a non-zero rate. Matching ignores case, and a Nothing Text
    ''' counts as empty.
    ''' </summary>
    Public Function Buchungstyp() As PostingTypeEnum
        If Amount > 0 Then
            If If(Text, "").ToLower.Contains("rechnung") Or If(Text, "").ToLower.Contains("forderung") Or If(Text, "").ToLower.Contains("vertrag") Then
                Return PostingTypeEnum.Forderungsänderung
            ElseIf If(Text, "").ToLower.Contains("kosten") Then
                If InterestRateValue = 0 Then
                    Return PostingTypeEnum.unverzinslicheKosten
                Else
                    Return PostingTypeEnum.festgesetzteKosten
                End If
            Else
                Return PostingTypeEnum.Forderungsänderung
            End If
        Else
            ' A negative amount is a payment. A zero amount is an interest change when an interest
            ' type is set, otherwise an interest-up-to-today entry.
            If Amount < 0 Then
                Return PostingTypeEnum.Zahlung
            Else
                If Not InterestType = 0 Then
                    Return PostingTypeEnum.Zinsänderung
                Else
                    Return PostingTypeEnum.ZinsenBisHeute
                End If
            End If
        End If
    End Function
End Class
End Namespace
