' Reads the document variables stored in a Word document and turns them into ids, a version check,
' a template check, interest settings and the day-count method. Every value comes through
' ReadVariable, which gives "" for a missing variable. The plain string readers pass that "" on.
' The readers that convert with CDec or CInt throw instead, because "" does not convert.
Imports GARDALOR.FA367.DocServer
Imports Microsoft.Office.Interop.Word
Imports GARDALOR.FA367.DocServer.Reporting

Partial Friend Class DocVars
    ''' <summary>
    ''' Day count used when Zinstage is 0. It is also the only value that selects kfm_30_360.
    ''' </summary>
    Private Const DefaultZinstage As Integer = 360
    Public Shared Function AkteID(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "AkteID")
    End Function
    Public Shared Function AdressatID(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "AdressatID")
    End Function
    Public Shared Function DokumentID(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "DokumentID")
    End Function
    Public Shared Function DokumentDbf(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "DokumentDbf")
    End Function
    Public Shared Function AdressatDbf(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "AdressatDbf")
    End Function

    'Zinstextfelder in Forderungsaufstellung
    Public Shared Function HFEzbZins(ByVal Doc As Microsoft.Office.Interop.Word.Document) As InterestValue.InterestModeEnum
        ' A positive DiskontOffset means a rate tied to the EZB base rate. Zero or a negative
        ' value means a fixed rate.
        If CDec(ReadVariable(Doc, "DiskontOffset")) > Decimal.Zero Then
            Return InterestValue.InterestModeEnum.EZB
        End If
        Return InterestValue.InterestModeEnum.Fixed
    End Function
    Public Shared Function MuteAutoFill(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Boolean
        ' Only a value equal to 1 mutes. For example, "0" or "2" both give False.
        If CDec(ReadVariable(Doc, "MuteAutoFill")) = Decimal.One Then
            Return True
        End If
        Return False
    End Function
    'Zinssätze im Hauptteil
    Public Shared Function ZpoZinssatz(ByVal Doc As Microsoft.Office.Interop.Word.Document) As InterestValue
        Dim zpoOffset As String = ReadVariable(Doc, "ZPOOffset")
        Dim interest As New InterestValue()
        ' A positive ZPOOffset wins: it becomes the variable rate and zpo104i is not read.
        ' Otherwise zpo104i is read as a fixed rate. Example: ZPOOffset "0" with zpo104i "4" gives
        ' a fixed rate of 4.
        If CDec(zpoOffset) > Decimal.Zero Then
            interest.SetVariableInterestRate(CDec(zpoOffset))
        Else
            zpoOffset = ReadVariable(Doc, "zpo104i")
            interest.SetFixedInterestRate(CDec(zpoOffset))
        End If
        Return interest
    End Function
    ''' <summary>
    ''' Same ZPOOffset test as ZpoZinssatz, but it returns only the mode.
    ''' </summary>
    Private Shared Function Zpo104EZBZins(ByVal Doc As Microsoft.Office.Interop.Word.Document) As InterestValue.InterestModeEnum
        If CDec(ReadVariable(Doc, "ZPOOffset")) > Decimal.Zero Then
            Return InterestValue.InterestModeEnum.EZB
        End If
        Return InterestValue.InterestModeEnum.Fixed
    End Function

    ''' <summary>
    ''' Voversion zu prüfen, ob das Dokument beim Öffnen verändert werden muss
    ''' </summary>
    ''' <param name="Doc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function VersionOK(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Boolean
        Dim strVersion As String = Version(Doc)

        ' The values are compared as strings, character by character, so a version must keep the
        ' same shape as "2004.07". For example, "2004.10" passes and "2003.12" fails. A document
        ' without a Version variable also passes.
        Return strVersion >= "2004.07" Or strVersion = ""
    End Function
    Public Shared Function Version(ByVal Doc As Microsoft.Office.Interop.Word.Document) As String
        Return ReadVariable(Doc, "Version")
    End Function

    ''' <summary>
    ''' stellt fest, ob eine VorlagenTyp-Variable vorhanden ist und eine Vorlage ist.
    ''' </summary>
    ''' <param name="Doc"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function VorlagenTypOK(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Boolean
        ' Any other value, or a missing variable, gives False.
        Return ReadVariable(Doc, "VorlagenTyp") = "Forderungsaufstellung"
    End Function
    'Menge Zinstage (360 oder "bgb")
    Public Shared Function Zinstage(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Kopfdaten.Zinsmethode
        ' 0 is mapped to the default of 360. Every value other than 360 selects act_act. For
        ' example, 365 gives act_act, while 360 or 0 gives kfm_30_360.
        Dim intZinsMethode As Integer = CInt(ReadVariable(Doc, "Zinstage"))
        If intZinsMethode = 0 Then intZinsMethode = DefaultZinstage
        If intZinsMethode <> DefaultZinstage Then
            Return Kopfdaten.Zinsmethode.act_act
        End If
        Return Kopfdaten.Zinsmethode.kfm_30_360
    End Function

    ''' <summary>
    ''' True when the document variable FirstTime is set. Word writes a Boolean as "True", "Wahr"
    ''' or a number, depending on how it was stored.
    ''' </summary>
    Public Shared Function FirstTime(ByVal Doc As Microsoft.Office.Interop.Word.Document) As Boolean
        ' LCase makes the match ignore letter case. A missing variable reads as "" and so gives
        ' False.
        Select Case LCase(ReadVariable(Doc, "FirstTime"))
            Case "true", "wahr", "1", "-1"
                Return True
        End Select
        Return False
    End Function

    ''' <summary>
    ''' Value of the document variable Name; "" when the document has no such variable.
    ''' </summary>
    Private Shared Function ReadVariable(ByVal Doc As Microsoft.Office.Interop.Word.Document, ByVal Name As String) As String
        Try
            ' Any failure here, not only a missing name, ends as "".
            Return Doc.Variables(Name).Value
        Catch ex As Exception
            Return ""
        End Try
    End Function
End Class
