' Address record based on Adresse, created with the designation Anwalt by default, that is read
' from and written to JSON through Newtonsoft.Json and carries a flag for inserting bank data.
Namespace FA367.DocServer
Public Class Anwalt
    Inherits GARDALOR.EVVONEX.DocServer.Adresse

    ''' <summary>
    ''' Deserialisiert [Anwalt] aus einem JSON string
    ''' </summary>
    ''' <param name="strJSON"></param>
    ''' <returns></returns>
    Public Shared Function LoadFromString(strJSON As String) As Anwalt
        Dim retVal As Anwalt = Nothing

        Dim objectAsGeneric As Object = Nothing
        objectAsGeneric = Newtonsoft.Json.JsonConvert.DeserializeObject(strJSON, GetType(Anwalt))

        ' JSON that yields no Anwalt, such as the literal null, gives Nothing here instead of a
        ' cast error.
        If TypeOf objectAsGeneric Is Anwalt Then
            retVal = objectAsGeneric
        End If

        Return retVal
    End Function

    Public Property InsertBankdaten As Boolean

    Public Function getSerialization() As String
        Return Newtonsoft.Json.JsonConvert.SerializeObject(Me)
    End Function

    Public Sub New(Optional AdressBezeichnung As String = "Anwalt")
        MyBase.New(AdressBezeichnung)
    End Sub
End Class
End Namespace
