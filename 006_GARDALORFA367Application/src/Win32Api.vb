' Starts an external program and moves and resizes its main window through the user32 MoveWindow
' import, reporting any exception in a message box.
Imports System.Runtime.InteropServices
Imports System.Windows.Forms

Public Module Win32Api

    <DllImport("user32.dll", EntryPoint:="MoveWindow", ExactSpelling:=True, CharSet:=CharSet.Ansi, SetLastError:=True)>
    Private Function MoveWindow(ByVal hWnd As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal nWidth As Integer, ByVal nHeight As Integer, ByVal bRepaint As Boolean) As Boolean
    End Function

    Public Sub CallApplication(ByVal AppExeName As String, ByVal x As Integer, ByVal y As Integer, ByVal AppWidth As Integer, ByVal AppHeight As Integer)
        Try
            ' Shell returns the new process id, which is used to open that process.
            Using p As Process = System.Diagnostics.Process.GetProcessById(Shell(AppExeName, AppWinStyle.NormalFocus))
            ' The process must reach input idle before its main window handle exists to be moved.
            p.WaitForInputIdle()

            MoveWindow(p.MainWindowHandle, x, y, AppWidth, AppHeight, True)
            End Using

        Catch ex As Exception
            MessageBox.Show(ex.Message, "CallApplication")
        End Try

    End Sub

End Module
