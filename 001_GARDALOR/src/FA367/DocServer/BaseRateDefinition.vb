' BaseRate describes one base-rate entry: a rate, the date from which it applies, and an ID string
' drawn from a new GUID whenever an instance is built. An entry is either created empty or filled
' from an api_fa367ezb record by copying gueltig_ab and zinssatz. GueltigAbBereinigt gives the
' start date adjusted to the VerzinsungsTag setting.
Imports GARDALOR.Recht.Api

Namespace FA367.DocServer
    Public Class BaseRateDefinition

#Region "Inner Classes"
        ''' <summary>
        ''' Definiert einen Zinssatz
        ''' </summary>    
        Public Class BaseRate

            ''' <summary>
            ''' Default Constructor
            ''' </summary>
            Public Sub New()
                ' A fresh GUID per instance means two entries loaded from the same record still
                ' carry different IDs.
                _ID = System.Guid.NewGuid.ToString
            End Sub

            Friend Sub New(ezb As api_fa367ezb)
                _ID = System.Guid.NewGuid.ToString
                Me.GueltigAb = ezb.gueltig_ab
                Me.Zinssatz = ezb.zinssatz
            End Sub


#Region "Properties"
            ''' <summary>
            ''' Zinswert als Decimal         
            ''' </summary>    
            Public Property Zinssatz As Decimal

            ''' <summary>
            ''' Under TagDerZahlung the start moves back one day, so a rate valid from the 1st is
            ''' treated as valid from the last day of the previous month; any other setting returns
            ''' GueltigAb unchanged.
            ''' </summary>
            Public Function GueltigAbBereinigt(VerzinsungsTag As Configuration.VerzinsungsTag) As Date
                If VerzinsungsTag = Configuration.VerzinsungsTag.TagDerZahlung Then
                    Return DateAdd(DateInterval.Day, -1, Me.GueltigAb)
                Else
                    Return Me.GueltigAb
                End If
            End Function

            ''' <summary>
            ''' Datum des Gültigkeitsbeginns als Date       
            ''' </summary>    
            Public Property GueltigAb As Date

#End Region

            Private _ID As String
            ''' <summary>
            ''' Read-only, so the ID is only ever set by the constructors.
            ''' </summary>
            Public ReadOnly Property ID As String
                Get
                    Return _ID
                End Get
            End Property

        End Class

#End Region

    End Class
End Namespace
