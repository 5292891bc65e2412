''' <summary>
''' The registration dialog: keeps the e-mail address, the key and the series number in
''' data\Galgen.ini. It checks nothing itself; Hauptfenster checks the stored key.
''' </summary>
Public Class LoginForm1

    Private Sub OK_Click(sender As Object, e As EventArgs) Handles OK.Click
        Dim Ini As New IniDatei
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Galgen.ini"
        Ini.WertSchreiben("Einstellungen", "E-Mail", TextBox1.Text)
        Ini.WertSchreiben("Einstellungen", "Passwort", TextBox2.Text)
        Ini.WertSchreiben("Einstellungen", "Serie", TextBox3.Text)
        Close()
    End Sub

    Private Sub Abbrechen_Click(sender As Object, e As EventArgs) Handles Abbrechen.Click
        Close()
    End Sub
End Class
