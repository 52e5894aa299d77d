Imports System.Globalization
Imports System.Reflection
Imports System.Runtime.ExceptionServices
Imports System.Threading
Imports GARDALOR.FA367.Application
Imports Xunit

''' <summary>
''' How the tests run the program's forms: on an STA thread of their own, as the program's thread is
''' (My.Application and My.Forms are per thread), with the dialogs the forms open answered from
''' Application.Idle as a user would answer them. Mono raises Idle for every thread and keeps one list
''' of the open forms of all threads: only the forms of the thread that is idle are answered.
''' </summary>
Friend Module UiTestHarness

    ''' <summary>The program's My.Application of this thread.</summary>
    Friend ReadOnly Property App As Global.GARDALOR.FA367.Application.My.MyApplication
        Get
            Return Global.GARDALOR.FA367.Application.My.MyProject.Application
        End Get
    End Property

    ''' <summary>
    ''' Runs job on a new STA thread in German, as the program runs, and answers its forms as
    ''' Answering does. Without answer a form is unexpected: it is closed and fails the test. A default
    ''' frmMain the job made is disposed at the end; an exception of job is thrown here.
    ''' </summary>
    Friend Sub OnSta(job As Action, Optional answer As Action(Of Form) = Nothing)
        Dim failure As ExceptionDispatchInfo = Nothing
        Dim unexpected As New List(Of String)
        Dim refuse As Action(Of Form) = Sub(f)
                                            unexpected.Add(f.Text)
                                            f.Close()
                                        End Sub
        Dim t As New Thread(
            Sub()
                Thread.CurrentThread.CurrentCulture = New CultureInfo("de-DE")
                Try
                    Answering(job, If(answer, refuse))
                Catch ex As Exception
                    failure = ExceptionDispatchInfo.Capture(ex)
                Finally
                    Global.GARDALOR.FA367.Application.My.MyProject.Forms.frmMain = Nothing
                End Try
            End Sub) With {.IsBackground = True}
        t.SetApartmentState(ApartmentState.STA)
        t.Start()
        Assert.True(t.Join(TimeSpan.FromMinutes(3)), "the job did not end (a dialog stayed open)")
        failure?.Throw()
        Assert.Empty(unexpected)
    End Sub

    ''' <summary>Runs job on a new frmMain, shown or not, as OnSta does.</summary>
    Friend Sub OnMain(job As Action(Of frmMain), Optional answer As Action(Of Form) = Nothing, Optional shown As Boolean = False)
        OnSta(Sub()
                  Using main As New frmMain()
                      If shown Then main.Show()
                      job(main)
                  End Using
              End Sub, answer)
    End Sub

    ''' <summary>
    ''' Runs action on this thread; answer sees each new visible form of the thread (frmMain aside)
    ''' once while action waits in a dialog, and a modal form it leaves open is closed.
    ''' </summary>
    Friend Sub Answering(action As Action, answer As Action(Of Form))
        Dim seen As New HashSet(Of Form)
        Dim hook As EventHandler =
            Sub(s, e)
                For Each f As Form In System.Windows.Forms.Application.OpenForms.Cast(Of Form).ToList()
                    If f.Visible AndAlso Not f.InvokeRequired AndAlso Not TypeOf f Is frmMain AndAlso seen.Add(f) Then
                        answer(f)
                        If f.Visible AndAlso f.Modal Then f.Close()
                    End If
                Next
            End Sub
        AddHandler System.Windows.Forms.Application.Idle, hook
        Try
            action()
        Finally
            RemoveHandler System.Windows.Forms.Application.Idle, hook
        End Try
    End Sub

    ''' <summary>Lets the thread's messages run until condition holds (a minute at most).</summary>
    Friend Sub WaitFor(condition As Func(Of Boolean))
        Dim until = Date.Now.AddSeconds(60)
        Do Until condition()
            If Date.Now > until Then Throw New TimeoutException("the forms did not show what was expected")
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(20)
        Loop
    End Sub

    ''' <summary>root and all controls in it.</summary>
    Friend Function AllControls(root As Control) As List(Of Control)
        Dim all As New List(Of Control)
        Dim walk As Action(Of Control) = Sub(c)
                                             all.Add(c)
                                             For Each child As Control In c.Controls
                                                 walk(child)
                                             Next
                                         End Sub
        walk(root)
        Return all
    End Function

    ''' <summary>Clicks the button of root whose text is one of names (Mono's message box is English).</summary>
    Friend Sub Click(root As Control, ParamArray names As String())
        AllControls(root).OfType(Of Button)().First(Function(b) b.Visible AndAlso names.Contains(b.Text.Replace("&", "").Trim)).PerformClick()
    End Sub

    ''' <summary>The control, menu item or status label of that name of a form.</summary>
    Friend Function ControlOf(form As Form, name As String) As Object
        Return form.GetType().GetProperty(name, BindingFlags.Instance Or BindingFlags.NonPublic Or BindingFlags.Public).GetValue(form)
    End Function

    ''' <summary>
    ''' Clicks a menu item or control; a control of a window not shown takes no PerformClick, its
    ''' Click is raised as a click would.
    ''' </summary>
    Friend Sub ClickItem(item As Object)
        If TypeOf item Is ToolStripItem Then
            DirectCast(item, ToolStripItem).PerformClick()
        Else
            GetType(Control).GetMethod("OnClick", BindingFlags.Instance Or BindingFlags.NonPublic).Invoke(item, {EventArgs.Empty})
        End If
    End Sub

End Module
