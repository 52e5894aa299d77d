''' <summary>
''' Panel control that passes its New and Open buttons to the shared application object's file
''' commands, and opens a fixed web page from each of its two link labels.
''' </summary>
Public Class ucPanelNewStandard

	Private Sub btnNew_Click(sender As Object, e As EventArgs) Handles btnNew.Click
		My.Application.FaApplication.FileNew()
	End Sub

	Private Sub btnOpen_Click(sender As Object, e As EventArgs) Handles btnOpen.Click
		' Open mode is passed so that the shared dialog opens a file rather than merging one.
		My.Application.FaApplication.FileOpenDialog(FaApplication.openMergeEnum.Open)
	End Sub

	Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
		' Process.Start hands the address to the shell, which opens it in the default browser.
		Process.Start("http://videos.example/downloads/index.php?file=24")
	End Sub

	Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
		Process.Start("http://videos.example/downloads/index.php?file=21")
	End Sub

End Class
