' AccountInterestedAmount extends InterestedAmount with a change date and a stored EZB base rate,
' so rate queries can fall back to that stored rate instead of needing one passed in.
' Parameterless overloads of the rate and display methods forward _EZBValue, while overloads that
' take a rate pass the caller's value through. The data constructor calls LoadValue with an
' InterestValue before setting the date and rate.
Namespace FA367.DocServer
Public Class AccountInterestedAmount
	Inherits InterestedAmount

	Friend Sub New()

	End Sub

	Friend Sub New(iv As InterestValue, pDate As Date, EZBValue As Decimal)
		MyBase.LoadValue(iv)
		_InterestChange = pDate
		_EZBValue = EZBValue
	End Sub


	Private _InterestChange As Date
	Public Property InterestChangeDate As Date
		Get
			Return _InterestChange
		End Get
		Set(value As Date)
			_InterestChange = value
		End Set
	End Property

	Private _EZBValue As Decimal
	Public Property EzbValue As Decimal
		Get
			Return _EZBValue
		End Get
		Set(value As Decimal)
			_EZBValue = value
		End Set
	End Property

	''' <summary>
	''' Builds the copy with the parameterless constructor and an object initializer, which can set
	''' the private fields because it runs inside this class.
	''' </summary>
	Public Overloads Function clone() As AccountInterestedAmount
		Return New AccountInterestedAmount With {
		.InterestRateValue = Me.InterestRateValue,
		.InterestType = Me.InterestType,
		._EZBValue = Me._EZBValue,
		._InterestChange = Me._InterestChange}
	End Function


	Public Overloads Function GetAbsoluteRate() As Decimal
		Return MyBase.GetAbsoluteRate(_EZBValue)
	End Function

	Public Overloads Function GetAbsoluteRate(EZBValue As Decimal) As Decimal
		Return MyBase.GetAbsoluteRate(EZBValue)
	End Function

	Public Overloads Function GetAbsoluteRateDisplay() As String
		' Calls the two-argument overload with False, the same flag the rate-taking overload
		' passes.
		Return GetAbsoluteRateDisplay(_EZBValue, False)
	End Function


	Public Overloads Function GetAbsoluteRateDisplay(EZBValue As Decimal) As String
		Return GetAbsoluteRateDisplay(EZBValue, False)
	End Function

	Public Function GetBaserate() As Decimal
		Return _EZBValue
	End Function

	''' <summary>
	''' Shadows hides the base version and formats the stored rate through
	''' InterestValue.GetRateDisplay with True, where the absolute-rate displays pass False.
	''' </summary>
	Public Shadows Function GetBaseRateDisplay() As String
		Return InterestValue.GetRateDisplay(_EZBValue, True)
	End Function

	Public Shadows Function GetBaseRateDisplay(EZB As Decimal) As String
		Return InterestValue.GetRateDisplay(EZB, True)
	End Function

End Class
End Namespace
