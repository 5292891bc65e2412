Public Class Startfenster
    ''' <summary>
    ''' Adds the name to ListBox2. An empty name is refused, and so is a ninth, since a game has
    ''' eight seats.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        If Trim(TextBox1.Text) = "" Or ListBox2.Items.Count >= 8 Then
            Beep()
            Exit Sub
        End If
        ListBox2.Items.Add(Trim(TextBox1.Text))
        TextBox1.Text = ""
    End Sub

    ''' <summary>
    ''' Starts the game with the named players; Hauptfenster adds the computer opponents.
    ''' </summary>
    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        If ListBox2.Items.Count = 0 Then
            Beep()
            Exit Sub
        End If
        Hide()
        Hauptfenster.Show()
    End Sub
End Class
