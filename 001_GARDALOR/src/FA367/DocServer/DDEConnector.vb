' Exposes a connector whose queries return fixed results as written: every String getter yields an
' empty string and every Boolean check yields False. The read, connect and disconnect routines
' have empty bodies, and the two Move functions return the Boolean default. The shared Release
' helpers drop a reference and can force a garbage collection that waits for finalizers. The
' finalizer calls Disconnect when the object is collected.
Namespace FA367.DocServer
Public Class DDEConnector


    Public Event ConnctionEstablished()

    ''' <summary>
    ''' Returns False in every case.
    ''' </summary>
    Public ReadOnly Property Connected As Boolean
        Get
            Return False
        End Get
    End Property

    Public Sub Connect()


    End Sub
    Public Function orgFaFilenameIsInternalDoc() As Boolean
        Return False
    End Function

    Public Function orgFaFilename() As String
        Return ""
    End Function

    ''' <summary>
    ''' The normal path and the exception handler both return an empty string, so a caller gets the
    ''' same value on success and on failure.
    ''' </summary>
    Public Function dbPath() As String
        Try
            Return ""
        Catch ex As Exception
            Return ""
        End Try
    End Function

    Public Sub readHead(Data As Kopfdaten)

    End Sub

    Public Function getDefaultZinstage() As String
        Return ""
    End Function

    ''' <summary>Aktuelle Akte-Id</summary>
    Public Function getCurrentAkteID() As String
        Return ""
    End Function

    ''' <summary>Current BT-Id</summary>
    Public Function getCurrentBtID() As String
        Return ""
    End Function
    Public Function getCurrentStreitwert() As String
        Return ""
    End Function
    Public Function getCurrentFenvodorNr() As String
        Return ""

    End Function
    ''' <summary>aktuelle Vertragsnummer, wenn Mietakte, sonst leer.</summary>
    Public Function getCurrentVaNr() As String
        Return ""
    End Function

    Public Function getCurrentMieternummer() As String
        Return ""
    End Function

    Public Function getCurrentRegister() As String
        Return ""
    End Function

    Public Function getCurrentInSachen() As String
        Return ""
    End Function
    Public Function getCurrentDateiname() As String
        Return ""
    End Function


    Public Function CurrentBeteiligterHasAnyFA() As Boolean
        Return False
    End Function
    Public Function CurrentBeteiligterHasOldFA() As Boolean
        Return False
    End Function
    Public Function CurrentBeteiligterHasNewFA367() As Boolean
        Return False
    End Function
    Public Function CurrentBeteiligterHasNoneOrOldFA367() As Boolean
        Return False
    End Function

    Public Function getCurrentBeteiligter() As String
        Return ""
    End Function


    Public Sub readBeteiligten(Schuldner As Adresse, ID As String)

    End Sub
    Public Sub readBeteiligten(Schuldner As Adresse)

    End Sub


    Public Sub readLokation(Glaeubiger As Adresse)

    End Sub

    Public Sub readMandant1(Glaeubiger As Adresse, IDAkte As String)

    End Sub

    ''' <summary>
    ''' Has no Return statement, so Visual Basic returns the Boolean default False for any id.
    ''' </summary>
    Public Function MoveToAkteId(AkteID As String) As Boolean

    End Function

    '' Anwalt ''''''''''''''''''''''''''''''''''''''
    Public Function MoveToBTId(BtID As String) As Boolean

    End Function

    Public Sub readAnwalt(Glaeubiger As Adresse)

    End Sub

    Public Sub ReadCurrentUser(usr As User)

    End Sub


    Public Sub SetCurrentFilename(document As Document)

    End Sub

    Public Sub Disconnect()


    End Sub

    Public Sub DestroyConnectors()
    End Sub

    ''' <summary>
    ''' Calls Disconnect during finalization; since Disconnect has an empty body, finalization has
    ''' no further effect.
    ''' </summary>
    Protected Overrides Sub Finalize()

        Disconnect()

    End Sub

    ''' <summary>
    ''' Forwards to the two-argument overload with collect set to True, so each call also forces a
    ''' full collection and waits for pending finalizers.
    ''' </summary>
    Shared Function Release(ByVal ComObject As Object) As Integer
        Return Release(ComObject, True)
    End Function

    ''' <summary>
    ''' Returns 0 on every path, so the result carries no status. When collect is True, GC.Collect
    ''' followed by WaitForPendingFinalizers lets finalizers of unreferenced objects run before the
    ''' call returns.
    ''' </summary>
    Shared Function Release(ByRef ComObject As Object, collect As Boolean) As Integer
        Try
            Release = 0
            ComObject = Nothing
            If collect Then
                GC.Collect()
                GC.WaitForPendingFinalizers()
            End If
        Catch ex As Exception
            ' Any exception from clearing or collecting is reported with a German message and is
            ' not rethrown, and the function still returns 0.
            reporting.ErrorMessage("Fehler beim Freigeben der COM-ressourcen!", ex)
        End Try
    End Function
End Class
End Namespace
