''' <summary>
''' Groups the enums for wizard result buttons and edit modes with interfaces that expose radio
''' buttons, a numeric up-down and a check box as properties; IEditEventArgs declares no members,
''' and IucViewWithGrid requires only FocusGrid.
''' </summary>
Public Class Interfaces

	Public Enum ResultButton
		btnNext
		btnFinish
		btnApply
		btnCancel
		btnPrevious
	End Enum


	Public Interface IEditEventArgs
	End Interface

	Public Interface IucViewWithGrid
		Sub FocusGrid()

	End Interface

	Public Enum EditMode
		None
		[New]
		Edit
		View
	End Enum

	Public Interface IPrintPrepareDialog

		Property radZinsAbsolut As RadioButton
		Property radExcerpt As RadioButton

	End Interface

	Public Interface InterestEditor

		Property rad5Percent As RadioButton
		Property rad8Percent As RadioButton
		Property radUserDefined As RadioButton

		Property upDownZinswert As NumericUpDown

		Property chkUeberBasis As CheckBox

	End Interface



End Class
