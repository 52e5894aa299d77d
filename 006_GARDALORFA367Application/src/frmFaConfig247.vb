' Shows where the configuration file and the document folders are. When shown, the form fills a
' label and three text boxes from DocServer settings, user settings and the Documents folder, and
' marks each folder with an icon by whether it exists. A button opens the config file in Notepad.
Imports GARDALOR.FA367.DocServer

Public Class frmFaConfig247
    Private Sub Button1Click(sender As Object, e As EventArgs)
        Win32Api.CallApplication("Notepad.exe", 0, 0, 300, 300)
    End Sub

    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnOpenNotepad.Click
        ' The parent of the System folder is the Windows folder, so C:\Windows\System32 gives
        ' C:\Windows\notepad.exe.
        Dim sFileName = IO.Path.Combine(System.IO.Directory.GetParent(System.Environment.GetFolderPath(System.Environment.SpecialFolder.System)).FullName, "notepad.exe")

        Dim path = DocServer.Configuration.ConfigFileName

        ' Quoting keeps a path with spaces as one Notepad argument.
        Process.Start(sFileName, """" & path & """")
    End Sub

    Private Sub frmFaConfig247_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.lblFileName.Text = DocServer.Configuration.ConfigFileName

        txtZentralesDokVerzeichnis.Text = DocServer.Configuration.DocumentNewDefaultPath
        ' Directory.Exists is also false for empty or invalid paths, so those get the delete icon.
        If IO.Directory.Exists(DocServer.Configuration.DocumentNewDefaultPath) Then
            PictureBox1.Image = My.Resources.FolderAccept24
        Else
            PictureBox1.Image = My.Resources.FolderDelete24
        End If

        txtIndividuellesDokverzeichnis.Text = My.Settings.DocumentFolder
        If IO.Directory.Exists(My.Settings.DocumentFolder) Then
            PictureBox2.Image = My.Resources.FolderAccept24
        Else
            PictureBox2.Image = My.Resources.FolderDelete24
        End If

        txtStandardDokverzeichnis.Text = System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)
        If IO.Directory.Exists(System.Environment.GetFolderPath(System.Environment.SpecialFolder.MyDocuments)) Then
            PictureBox3.Image = My.Resources.FolderAccept24
        Else
            PictureBox3.Image = My.Resources.FolderDelete24
        End If
    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles btnCancel.Click

    End Sub
End Class
