' Holds the settings of one posting batch; RegularPostingData extends them with an active flag, a
' nullable last execution date and a repeat interval of CycleUnits steps of Cycle.
Imports GARDALOR.FA367.DocServer

Public Class PostingData

	Public Property Datum As Date
	Public Property Amount As Decimal
	Public Property PostingType As PostingEnums.PostingTypeEnum
	Public Property Text As String
	Public Property InterestType As InterestValue.InterestModeEnum = InterestValue.InterestModeEnum.EZB
	Public Property InterestRateValue As Decimal = 0D
	Public Property BatchMode As BatchMode = BatchMode.Add
	Public Property MarkingMode As MarkingMode = MarkingMode.NoChange
	''' <summary>
	''' DatumBis takes the current date when the object is created, not when it is read.
	''' </summary>
	Public Property DatumBis As Date = Today
	Public Property BetragBis As Decimal = 0D
	Public Property ClearMarksBeforeStart As Boolean = False

End Class

Public Class RegularPostingData
	Inherits PostingData

	Public Property Active As Boolean = True
	Public Property LastExecutionDate As Date? = Nothing
	''' <summary>
	''' By default one cycle is one month: Cycle is Month and CycleUnits is 1.
	''' </summary>
	Public Property Cycle As Microsoft.VisualBasic.DateInterval = Microsoft.VisualBasic.DateInterval.Month
	Public Property CycleUnits As Integer = 1

End Class

Public Enum BatchMode
	Add
	Remove
	Search
End Enum

Public Enum MarkingMode
	NoChange
	Mark
	Unmark
End Enum
