Imports System.Threading
Imports System.Windows.Forms
Imports GARDALOR.EVVONEX.DocServer
Imports GARDALOR.FA367.Application
Imports Xunit

' The program's state is shared (settings, the web data, the open forms) and forms made on several
' threads at once crash Mono's text layout: test classes run one after another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Part 006: the program starts the way its users start it, through the VB application framework
''' (the generated My.MyApplication.Main), with frmMain as the main form, its menu and the demo
''' status line. The licence terms of a first start are accepted as a user would.
''' </summary>
Public Class ApplicationTests

    <Fact>
    Public Sub ProgramStartsWithMainWindowMenuAndDemoStatusLine()
        Dim main As frmMain = Nothing
        Dim isMainForm As Boolean
        Dim menu As New List(Of String)
        Dim connect As String = Nothing, datum As String = Nothing, heute As String = Nothing
        Dim failure As Exception = Nothing
        Dim hook As EventHandler =
            Sub(s, e)
                For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                    If TypeOf f Is frmLizenz Then DirectCast(f, frmLizenz).cmdOK.PerformClick()
                    If TypeOf f Is frmMain AndAlso f.Visible AndAlso Not f.InvokeRequired AndAlso main Is Nothing Then
                        main = DirectCast(f, frmMain)
                        isMainForm = Global.GARDALOR.FA367.Application.My.MyProject.Application.ApplicationContext.MainForm Is main
                        menu.AddRange(From item As ToolStripItem In main.MainMenuStrip.Items Select item.Text.Replace("&", ""))
                        connect = main.StatusLabelConnect.Text
                        datum = main.StatusLabelDate.Text
                        heute = Display.FormatDate(Today)
                        main.Close()
                    End If
                Next
            End Sub
        Dim t As New Thread(
            Sub()
                AddHandler System.Windows.Forms.Application.Idle, hook
                Try
                    Global.GARDALOR.FA367.Application.My.MyApplication.Main(New String() {})
                Catch ex As Exception
                    failure = ex
                End Try
                RemoveHandler System.Windows.Forms.Application.Idle, hook
            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()

        Assert.True(t.Join(TimeSpan.FromMinutes(2)), "the program did not end after its main window was closed")
        Assert.Null(failure)
        Assert.NotNull(main)
        Assert.True(isMainForm)
        Assert.Equal({"Datei", "Buchungen", "Daten", "Ansicht", "Extras"}, menu.Take(5))
        ' The demo status line names no orgAnice connection; the date is today's.
        Assert.Equal(" ", connect)
        Assert.Equal(heute, datum)
    End Sub

End Class
