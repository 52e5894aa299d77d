' Computes a single fee for a dispute value by walking a sorted fee table band by band, starting
' from a base fee and adding an increase for each started step.
Imports GARDALOR.Recht.Api
Public Class Berechnung

    Public Shared Function EinfacheGebühr(Streitwert As Double, Matrix As SortedList(Of Decimal, api_GebuehrenMatrix)) As Double

        Dim Gebühr As Double = 0
        ' Only the first entry supplies the base fee; each later entry adds its increments.
        Dim Erster As Boolean = True
        Dim VorigerSchwellwert As Double = 0

        For Each M In Matrix
            Try
                With M.Value
                    If Erster Then
                        Gebühr = .StartGebuehr
                        If Streitwert <= .SchwellWert Then
                            Return .StartGebuehr
                        End If
                    Else
                        If Streitwert <= .SchwellWert Then
                            ' Adding 0.999999999 before Int rounds partial steps up: previous
                            ' threshold 500, value 1200 and step width 500 give 1.4, which becomes
                            ' 2 steps.
                            Dim Schritte As Integer = Int((Streitwert - VorigerSchwellwert) / .Schrittweite + 0.999999999)
                            Return Gebühr + Schritte * .Erhoehung
                        Else
                            ' The value lies beyond this band, so every step of the band is added
                            ' and the loop moves on.
                            Dim Schritte As Integer = Int((.SchwellWert - VorigerSchwellwert) / .Schrittweite + 0.999999999)
                            Gebühr += Schritte * .Erhoehung
                        End If
                    End If
                    VorigerSchwellwert = .SchwellWert
                    Erster = False
                End With
            Catch ex As Exception
            End Try
        Next
        ' Reached when the value exceeds the last threshold or the table is empty.
        Throw New Exception("Fehler bei QUALALIA.Gebuehren.Berechnung.EinfacheGebuehr: letzter Schwellwert überschritten! " & Streitwert)
    End Function


End Class
