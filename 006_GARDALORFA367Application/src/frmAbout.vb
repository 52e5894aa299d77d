''' <summary>
''' Fills the about dialog when it loads, using the application title, version, settings and session
''' values, and closes it with the OK button. The title falls back to the assembly file name when no
''' title attribute is set. The description box lists the first 28 characters of the licence key,
''' the session configuration file names, the log level and the folders, one per line. Clicking the
''' logo shows the Version value read from WordApp.Application.
''' </summary>
Public NotInheritable Class frmAbout

    Private Sub AboutBox1_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Zum Festlegen des Titels des Formulars die Assemblyattribute im Dialogfeld 
        '  "Eigenschaften" im Menü "Projekt" ändern. 

        ' Titel des Formulars festlegen
        Dim ApplicationTitle As String
        ' An empty Title attribute would leave the caption as just the prefix, so the assembly
        ' name without its extension is used instead.
        If My.Application.Info.Title <> "" Then
            ApplicationTitle = My.Application.Info.Title
        Else
            ApplicationTitle = System.IO.Path.GetFileNameWithoutExtension(My.Application.Info.AssemblyName)
        End If
        Me.Text = String.Format("Info über {0}", ApplicationTitle)
        ' Informationen zur Produktversion auf "Info aktualisieren" festlegen
        Me.LabelProductName.Text = My.Application.Info.ProductName
        Me.LabelVersion.Text = String.Format("Version {0}", My.Application.Info.Version.ToString) & "   ** " & My.Settings.VX27ID & " **"
        Me.LabelCopyright.Text = GetCopyrightLine(Date.Today)
        Me.LabelCompanyName.Text = GetCompanyLine()
        ' Left returns the whole key when it is shorter than 28 characters.
        Me.TextBoxDescription.Text = My.Application.Info.Description & vbCrLf & "Lizenznummer: " & Microsoft.VisualBasic.Left(Global.GARDALOR.FA367.Application.My.MySettingsProperty.Settings.LicenseKey, 28) &
            vbCrLf & "CoreIni := " & My.Application.Session.CoreIniFileName &
            vbCrLf & "FaConfig.247 := " & My.Application.Session.FaConfig247FileName
        ' The text built above ends without a line break, so this line starts with one; each
        ' appended line then ends with vbCrLf so the next one starts on a new line.
        Me.TextBoxDescription.Text &= String.Format("{0}LogLevel = {1}{2}", vbCrLf, My.Application.LogLevel.ToString, vbCrLf)
        Me.TextBoxDescription.Text &= String.Format("DefaultFolder = {0}{1}", My.Application.DefaultFolder, vbCrLf)
        Me.TextBoxDescription.Text &= String.Format("ImportFolder = {0}{1}", My.Application.ImportFolder, vbCrLf)
    End Sub

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' The range always starts at 2010 and ends at the year of the passed date.
    ''' </summary>
    Friend Shared Function GetCopyrightLine(ByVal currentDate As Date) As String
        Return String.Format("© 2010-{0}", currentDate.Year)
    End Function

    Friend Shared Function GetCompanyLine() As String
        Return "Musterfirma"
    End Function

    Private Sub LabelProductName_Click(ByVal sender As Object, ByVal e As EventArgs) Handles LabelProductName.Click

    End Sub

    Private Sub LogoPictureBox_Click(sender As Object, e As EventArgs) Handles LogoPictureBox.Click
        MsgBox("Word-version = " & WordApp.Application.Version)
    End Sub

End Class
