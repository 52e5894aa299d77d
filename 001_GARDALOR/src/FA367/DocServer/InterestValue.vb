' Holds one interest setting: a mode (none, fixed, or offset over the EZB base rate) and a decimal
' value whose meaning depends on that mode. The property setters keep mode and value consistent
' and raise InterestChanged on every real change. GetAbsoluteRate and InterestAbsoluteDisplay turn
' the setting into an absolute rate. The absolute rate comes from a base rate passed in or looked
' up through InterestManager for a posting's date and document. Text formatting, XML attribute
' output and ordering (mode first, then value) all read the reported InterestType rather than the
' raw mode field.
Imports System.Xml
Namespace FA367.DocServer

'A structure that contains an interest value
Public Class InterestValue
    Implements IComparable(Of InterestValue), Interfaces.IInterestedValue
#Region "Declarations"
    ''' <summary>
    ''' In EZB mode this is the offset added to the base rate. In Fixed mode it is the absolute rate
    ''' itself.
    ''' </summary>
    Protected Friend _InterestRateOffset As Decimal
    Protected Friend _InterestMode As InterestModeEnum
    ''' <summary>
    ''' Each instance gets a fresh GUID string. It is exposed only through ID_Debug, and clone does
    ''' not copy it, so a copy gets its own ID.
    ''' </summary>
    Protected Friend _InterestID As String = Guid.NewGuid.ToString
    Public Event InterestChanged(sender As Object, e As EventArgs)
#End Region

#Region "Properties"
    Public ReadOnly Property ID_Debug As String
        Get
            Return _InterestID
        End Get
    End Property

    Public Property InterestType As InterestModeEnum Implements Interfaces.IInterestedValue.InterestType
        Get
            ' A zero value always reports None, even when _InterestMode still holds Fixed or EZB.
            ' That happens, for example, after setting InterestType to Fixed while the value is
            ' still 0.
            If Me.InterestRateValue <> 0 Then Return _InterestMode Else Return InterestModeEnum.None
        End Get
        Set(value As InterestModeEnum)
            If _InterestMode <> value Then
                _InterestMode = value
                ' Switching to None zeroes the value through the field, so only one
                ' InterestChanged event is raised.
                If _InterestMode = InterestModeEnum.None Then _InterestRateOffset = 0 'Automatically reset interest to nothing
                RaiseEvent InterestChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

    Public Property InterestRateValue As Decimal Implements Interfaces.IInterestedValue.InterestRateValue
        Get
            Return _InterestRateOffset
        End Get
        Set(value As Decimal)
            If value <> _InterestRateOffset Then
                _InterestRateOffset = value
                ' A zero value forces the mode to None through the field, again with a single
                ' event.
                If value = 0 Then _InterestMode = InterestModeEnum.None
                RaiseEvent InterestChanged(Me, EventArgs.Empty)
            End If
        End Set
    End Property

#End Region

#Region "public Functions"

    ''' <summary>
    ''' Hook for derived classes: setting DisplayNullInterest to True makes InterestDisplay show
    ''' "0.00" instead of an empty string when the reported type is None.
    ''' </summary>
    Protected Overridable Sub OnInterestRateDisplay(ByRef DisplayNullInterest As Boolean)
        ' Empty Dummy.
    End Sub

    Public Function InterestRateDisplay(Optional usePercent As Boolean = False) As String
        Dim DisplayNullInterest As Boolean = False
        OnInterestRateDisplay(DisplayNullInterest)
        Return InterestDisplay(Configuration.BaseRateTextShort, usePercent, DisplayNullInterest)
    End Function

    Public Function InterestRateDisplayLong() As String
        Dim DisplayNullInterest As Boolean = False
        OnInterestRateDisplay(DisplayNullInterest)
        Return InterestDisplay(Configuration.BaseRateTextLong, False, DisplayNullInterest)
    End Function

    Public Function InterestRateDisplayAbsolute(pos As Posting, Optional usePercent As Boolean = False) As String
        Return InterestAbsoluteDisplay(pos.Date, usePercent, pos.document)
    End Function


    ''' <summary>
    ''' Unlike InterestRateDisplayLong, this always passes True and skips the hook, so a None
    ''' setting still shows "0.00".
    ''' </summary>
    Public Function InterestRateLongDisplay(Optional usePercent As Boolean = False) As String
        Return InterestDisplay(Configuration.BaseRateTextLong, usePercent, True)
    End Function


    ''' <summary>
    ''' Switches on the raw _InterestMode, not InterestType. For example, EZB with offset 5 and base
    ''' rate 1.12 gives 6.12, while Fixed 8 gives 8 whatever base rate is passed.
    ''' </summary>
    Public Function GetAbsoluteRate(EZBInterestRate As Decimal) As Decimal
        Dim basezins As Decimal

        Select Case _InterestMode
            Case InterestModeEnum.EZB
                basezins = EZBInterestRate + _InterestRateOffset
            Case InterestModeEnum.Fixed
                basezins = _InterestRateOffset
            Case InterestModeEnum.None
                basezins = 0
        End Select
        Return basezins
    End Function

    Public Function GetAbsoluteRateDisplay(EZBInterestRate As Decimal, Optional usePercent As Boolean = False) As String
        Return GetRateDisplay(GetAbsoluteRate(EZBInterestRate), usePercent)
    End Function

    Public Shared Function GetRateDisplay(value As Decimal, Optional usePercent As Boolean = True) As String
        ' Here usePercent defaults to True and a space precedes the sign, so 6.12 becomes "6.12
        ' %". The private display methods instead append "%" without a space.
        Return Format(value, "0.00") & IIf(usePercent, " %", "").ToString
    End Function

#End Region

#Region "Private Functions"


    Private Function InterestAbsoluteDisplay(Datum As Date, usePercent As Boolean, doc As Document) As String
        Dim Absolut As String
        ' Returns an empty string when the reported type is None. Only EZB mode needs the
        ' base-rate lookup for the given date and document.
        If InterestType <> InterestModeEnum.None Then
            If _InterestMode = InterestModeEnum.EZB Then
                Dim EZB As Decimal = InterestManager.GetBaseRateAt(Datum, doc)
                Absolut = Format(GetAbsoluteRate(EZB), Configuration.FormatBetrag) & IIf(usePercent, "%", "").ToString
            Else
                Absolut = Format(InterestRateValue, Configuration.FormatBetrag) & IIf(usePercent, "%", "").ToString
            End If
        Else
            Absolut = ""
        End If
        Return Absolut
    End Function

    Private Function InterestDisplay(BaseRateText As String, usePercent As Boolean, Optional DisplayNullInterest As Boolean = False) As String

        ' DisplayNullInterest only matters for None settings; other settings always produce text.
        If Not DisplayNullInterest AndAlso InterestType = InterestModeEnum.None Then Return ""

        Dim txt As String = Format(InterestRateValue, "0.00") & IIf(usePercent, "%", "").ToString

        If _InterestMode = InterestModeEnum.EZB Then
            ' In percent mode, "%" characters are stripped from BaseRateText because txt already
            ' ends in "%". For example, EZB 5 becomes "5.00%" followed by the stripped text.
            Return txt + " " + IIf(usePercent, Replace(BaseRateText, "%", ""), BaseRateText).ToString
        Else
            Return txt
        End If
    End Function

#End Region

#Region "Public Methods for setting interests"
    ''' <summary>
    ''' Copies the reported InterestType, so a source with mode EZB but value 0 arrives as None.
    ''' Setting the type before the value means a None source zeroes this value first.
    ''' </summary>
    Public Sub LoadValue(interestValue As InterestValue)
        InterestType = interestValue.InterestType
        InterestRateValue = interestValue.InterestRateValue
    End Sub

    Public Sub SetVariableInterestRate(value As Decimal)
        ' Negative offsets are silently ignored. With 0, InterestType reports None afterwards,
        ' because a zero value always reads as None.
        If value >= 0 Then
            InterestType = InterestModeEnum.EZB
            Me.InterestRateValue = value
        End If
    End Sub

    Public Sub SetFixedInterestRate(value As Decimal)
        ' Negative values are ignored. Zero only sets the value, which turns the mode to None if
        ' the value was nonzero.
        If value > 0 Then
            InterestType = InterestModeEnum.Fixed
            Me.InterestRateValue = value
        ElseIf value = 0 Then
            Me.InterestRateValue = value
        End If
    End Sub

    Public Sub SetNoInterestRate()
        InterestType = InterestModeEnum.None
        Me.InterestRateValue = 0
    End Sub
#End Region


    ''' <summary>
    ''' The new instance copies the value and then the reported type. Because it is a fresh object,
    ''' it gets a new ID and none of the original's InterestChanged handlers.
    ''' </summary>
    Public Overridable Function clone() As InterestValue
        Dim newValue As New InterestValue
        With newValue
            .InterestRateValue = Me.InterestRateValue
            .InterestType = Me.InterestType
        End With
        Return newValue
    End Function

    '.LegalAct wäre voll redundant abgelegt und ausserdem Bestandteil der Zinsforderung, wo es nicht hingehört
    '.InterestStart und .InterestEnd wären redundant
    Public Overridable Sub xmlWriteAttributes(xmlTextWriter As XmlTextWriter)
        With xmlTextWriter
            .WriteAttributeString("Zinssatz", Format(Me.InterestRateValue, "0.00"))
            ' Because the reported type is used, a zero rate is written as Zinsmodus "NONE" with
            ' Zinssatz "0.00".
            If InterestType = InterestModeEnum.EZB Then
                .WriteAttributeString("Zinsmodus", "EZB")
            ElseIf InterestType = InterestModeEnum.None Then
                .WriteAttributeString("Zinsmodus", "NONE")
            Else
                .WriteAttributeString("Zinsmodus", "FIXED")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Orders first by reported InterestType, following the enum order None &lt; Fixed &lt; EZB,
    ''' and then by InterestRateValue. Equal type and value give 0.
    ''' </summary>
    Public Function CompareTo(other As InterestValue) As Integer Implements IComparable(Of InterestValue).CompareTo
        If InterestType < other.InterestType Then
            Return -1
        ElseIf other.InterestType = InterestType Then
            If InterestRateValue < other.InterestRateValue Then
                Return -1
            ElseIf InterestRateValue > other.InterestRateValue Then
                Return 1
            Else
                Return 0
            End If
        Else
            Return 1
        End If

    End Function

    ''' <summary>
    ''' The declaration order here sets the numeric values that CompareTo compares.
    ''' </summary>
    Public Enum InterestModeEnum
        None
        Fixed
        EZB
    End Enum

End Class
End Namespace
