Imports GARDALOR.FA367.Toolbox
Imports Xunit

''' <summary>Part 002: renewal price rules of SusPreisBerechnung.</summary>
Public Class ToolboxTests

    <Theory>
    <InlineData(True, 2, 2, 100, 2, 474.4)>     ' zone 2: 4 months -> 2 back-charged, 60 % of 6*2*2
    <InlineData(False, 1, 1, 30, 1, 100)>       ' zone 1: within two months nothing is back-charged
    <InlineData(False, 1, 3, 200, 2, 270)>      ' zone 2, three years: back-charge waived
    <InlineData(True, 1, 1, 400, 3, 120)>       ' zone 3: individual offer, basis only
    Public Sub SusRenewalPriceByZone(plus As Boolean, licences As Integer, years As Integer, daysExpired As Integer, zone As Integer, total As Decimal)
        Dim calc As New SusPreisBerechnung With {.IsForderungsmanager = plus, .AnzahlLizenzen = licences, .LaufzeitJahre = years, .SusAblaufDatum = Today.AddDays(-daysExpired)}
        calc.Berechnen()
        Assert.Equal(zone, calc.Zone)
        Assert.Equal(total, calc.GesamtpreisNetto)
        Assert.Equal(Today.AddDays(-daysExpired).AddYears(years), calc.NeueSusLaufzeitBis)
    End Sub

End Class
