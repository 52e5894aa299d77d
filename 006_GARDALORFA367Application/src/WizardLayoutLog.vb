''' <summary>
''' Writes the layout of a form (client size, DPI and the bounds of its direct controls) to the log
''' at Debug level, to trace layout problems at other screen scalings.
''' </summary>
Friend NotInheritable Class WizardLayoutLog

    Private Sub New()
    End Sub

    Friend Shared Sub Protokolliere(ByVal frm As Form, ByVal schritt As String, ByVal details As String)
        Try
            Dim sb As New System.Text.StringBuilder
            sb.AppendLine("Layout " & frm.Name & " - " & schritt)
            sb.AppendLine("ClientSize                 : " & frm.ClientSize.ToString)
            Using g As Graphics = frm.CreateGraphics()
                sb.AppendLine("Dpi                        : " & g.DpiX.ToString)
            End Using
            For Each ctl As Control In frm.Controls
                sb.AppendLine(ctl.Name & " : " & ctl.Bounds.ToString & If(ctl.Visible, "", " (unsichtbar)"))
            Next
            If details <> "" Then sb.AppendLine(details)
            LogTools.LogMessage(sb.ToString, "", GlobalConfig.LogLevelEnum.Debug)
        Catch ex As Exception
            ' Logging must never disturb the layout itself.
        End Try
    End Sub

End Class
