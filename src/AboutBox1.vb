''' <summary>
''' The about box: the program's title and version from the assembly.
''' </summary>
Public NotInheritable Class AboutBox1

    Private Sub AboutBox1_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Text = "Info über " & My.Application.Info.Title
        Label1.Text = My.Application.Info.Title
        Label2.Text = "Version " & My.Application.Info.Version.ToString
    End Sub

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Close()
    End Sub
End Class
