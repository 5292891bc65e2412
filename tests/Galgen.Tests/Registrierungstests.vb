''' <summary>
''' The registration check at a round's end, once the trial time is used up.
''' </summary>
Public Class Registrierungstests
    Inherits Spielhilfe

    <Fact>
    Sub Ohne_gültigen_Schlüssel_fragt_das_Rundenende_nach_der_Registrierung()
        ' The round's end shows the registration dialog, since no valid key is stored; the answer
        ' fills its three fields and presses OK, which writes them to Galgen.ini.
        Assert.True(Rundenende(Starten("Anna"), AddressOf Verlieren,
                               Sub(F)
                                   Dim Dialog As Global.Galgen.LoginForm1 = F
                                   Dialog.TextBox1.Text = "anna@example.org"
                                   Dialog.TextBox2.Text = "FALSCH12345"
                                   Dialog.TextBox3.Text = "42"
                                   Dialog.OK.PerformClick()
                               End Sub))
        Assert.Equal("anna@example.org", IniWert("Galgen.ini", "Einstellungen", "E-Mail"))
        Assert.Equal("FALSCH12345", IniWert("Galgen.ini", "Einstellungen", "Passwort"))
        Assert.Equal("42", IniWert("Galgen.ini", "Einstellungen", "Serie"))

        Dim Ini As New Global.Galgen.IniDatei With {.Pfad = IO.Path.Combine(Daten, "Galgen.ini")}
        ' Setting Restzeit to 0 uses up the trial time, so the next round's end must ask again
        ' although a key is now stored.
        Ini.WertSchreiben("Einstellungen", "Restzeit", 0)
        Dim Gezeigt As Form = Nothing
        Assert.True(Rundenende(Starten("Anna"), AddressOf Verlieren, Sub(F)
                                                                         Gezeigt = F
                                                                         F.Close()
                                                                     End Sub))
        ' The dialog shown is the registration form, and closing it unanswered leaves the stored
        ' key untouched.
        Assert.IsType(Of Global.Galgen.LoginForm1)(Gezeigt)
        Assert.Equal("FALSCH12345", IniWert("Galgen.ini", "Einstellungen", "Passwort"))
    End Sub
End Class
