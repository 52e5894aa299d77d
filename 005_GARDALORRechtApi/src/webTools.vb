Imports GARDALOR.Recht.Api.api_Interfaces

Public Class webTools

    ''' <summary>
    ''' Returns the value of the first entry already valid at datum, so lists must run newest first;
    ''' no match or an empty list gives 0.
    ''' </summary>
    Public Shared Function GetValidZinssatzOrBetrag(datum As Date, liste As IEnumerable(Of Interfaces.IDatedDecimal)) As Decimal
        For Each element In liste
            If (datum >= element.gueltig_ab) Then Return element.zinssatz_oder_betrag
        Next
        Return 0
    End Function

    ''' <summary>
    ''' In a newest-first list, keeps the last entry before the first one valid today, which is the
    ''' nearest future price, or Nothing if none lies ahead.
    ''' </summary>
    Public Shared Function GetNextPrice(liste As IEnumerable(Of api_PriceList)) As api_PriceList
        Dim datum As Date = Date.Today
        Dim result As api_PriceList = Nothing
        For Each element In liste
            If (element.gueltig_ab <= datum) Then
                Exit For
            End If
            result = element
        Next
        Return result
    End Function

    Public Shared Function GetCurrentPrice(liste As IEnumerable(Of api_PriceList)) As api_PriceList
        Dim datum As Date = Date.Today
        For Each element In liste
            If (datum >= element.gueltig_ab) Then
                Return element
            End If
        Next
        ' Reached when no entry is valid by today, including when the list is empty.
        Throw New ArgumentNullException("Preisliste ist unvollstöndig geladen!")
    End Function

End Class
