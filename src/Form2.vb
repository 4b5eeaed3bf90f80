''' <summary>
''' Shows the program's title and version from its assembly info when loaded, and closes itself when
''' its button is clicked.
''' </summary>
Public Class Form2

    Private Sub Form2_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        'Show the program's title and version
        Label1.Text = My.Application.Info.Title
        Label2.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        Me.Close()
    End Sub
End Class
