' Extends an interest value with a decimal amount that is copied along on Clone and written as a
' formatted XML attribute.
Option Compare Binary
Option Explicit On
Option Strict On
Option Infer Off

Namespace FA367.DocServer
Public Class InterestedAmount
    Inherits InterestValue
    Implements Interfaces.IInterestedDebit

    Public Overridable Property Amount As Decimal Implements Interfaces.IInterestedDebit.Amount

    Public Overloads Function Clone() As InterestedAmount
        ' The DirectCast throws InvalidCastException if the base clone does not return an
        ' InterestedAmount.
        Clone = DirectCast(CType(Me, InterestValue).clone, InterestedAmount)
        Clone.Amount = Amount
    End Function

    Public Overridable Overloads Sub xmlWriteAttributes(xmlTextWriter As Xml.XmlTextWriter)
        With xmlTextWriter
            MyBase.xmlWriteAttributes(xmlTextWriter)
            ' Base attributes are written first. Format uses the current culture, so 1234.5
            ' becomes "1,234.50" under en-US.
            .WriteAttributeString("Betrag", Format(Amount, "#,##0.00"))
        End With
    End Sub
End Class
End Namespace
