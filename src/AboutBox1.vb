''' <summary>
''' Shown modeless from the Aide menu and the toolbar: the program's name and version.
''' </summary>
Public Class AboutBox1

    Private Sub OKButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OKButton.Click
        Me.Close()
    End Sub
End Class
