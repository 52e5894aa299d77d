''' <summary>
''' An edition of a product, flagged as demo, evaluation or default.
''' </summary>
Public Class api_edition
 Inherits api_handler(Of api_edition)

 Public product As Integer
 Public name As String
 Public kuerzel As String
 Public is_demo As Boolean
 Public is_evaluation As Boolean
 Public is_default As Boolean

End Class
