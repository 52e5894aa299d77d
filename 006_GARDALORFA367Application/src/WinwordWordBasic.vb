''' <summary>
''' Passes 1 to WordBasic.DisableAutoMacros when Switch is True, otherwise 0; exceptions reach the
''' caller.
''' </summary>
Public Class WinwordWordBasic

#Region "Zur Sicherheit vor Viren! "

    Public Shared Sub DisableAutoMacros(Application As Microsoft.Office.Interop.Word.Application, Switch As Boolean)
        With Application.WordBasic
            If Switch = True Then
                .DisableAutoMacros(1)
            Else
                .DisableAutoMacros(0)

            End If

        End With
    End Sub


#End Region

End Class
