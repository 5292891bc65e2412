''' <summary>
''' The program's start, and the letter values of the rules window's table.
''' </summary>
Public Class Regeltests

    <Fact>
    Sub Programmstart_öffnet_das_Startfenster()
        Dim Ordner = Global.Galgen.My.MyProject.Application.Info.DirectoryPath
        ' Starts the program under mono in its own folder; Kill in Finally ends it even when an
        ' assertion fails.
        Using Programm = Process.Start(New ProcessStartInfo("mono", "Galgen.exe") With {.WorkingDirectory = Ordner, .UseShellExecute = False})
            Try
                ' Blocks until a visible window whose title begins with Galgenm shows; timeout
                ' ends the search after 30 seconds with empty output, which fails the next
                ' assertion.
                Dim Suche = Process.Start(New ProcessStartInfo("timeout", "30 xdotool search --sync --onlyvisible --name ^Galgenm") With {.UseShellExecute = False, .RedirectStandardOutput = True})
                Dim Fenster = Suche.StandardOutput.ReadToEnd.Trim
                Suche.WaitForExit()
                Assert.NotEqual("", Fenster)
                Assert.False(Programm.HasExited)
            Finally
                Programm.Kill()
            End Try
        End Using
    End Sub

    <Fact>
    Sub Buchstabenwerte_wie_in_der_Tabelle_der_Spielregeln()
        Dim H As New Global.Galgen.Hauptfenster
        Dim Regeln As New Global.Galgen.RegelFenster
        For Each Zeile As ListViewItem In Regeln.ListView1.Items
            Dim Zeichen = Zeile.Text(0)
            ' The fourth column holds the value; capital and small letters must score alike.
            Assert.Equal(CInt(Zeile.SubItems(3).Text), H.BuchstabenWert(Zeichen))
            Assert.Equal(CInt(Zeile.SubItems(3).Text), H.BuchstabenWert(LCase(Zeichen)))
        Next
        ' Ñ is also checked directly.
        Assert.Equal(20, H.BuchstabenWert("Ñ"))
    End Sub
End Class
