''' <summary>
''' A license dialog; passing True to the constructor hides the cancel button and relabels the
''' confirm button "OK", giving a single-button form.
''' </summary>
Public Class frmLizenz
    Public Sub New()
        InitializeComponent()
    End Sub
    Public Sub New(ByVal JustOneButton As Boolean)
        InitializeComponent()
        If JustOneButton Then
            cmdCancel.Visible = False
            cmdOK.Text = "OK"
        End If
    End Sub

    Private Sub cmdOK_Click(sender As Object, e As EventArgs) Handles cmdOK.Click
    End Sub
End Class
