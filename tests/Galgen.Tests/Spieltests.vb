''' <summary>
''' The jobs of a game, each from the start window on.
''' </summary>
Public Class Spieltests
    Inherits Spielhilfe

    <Fact>
    Sub Spielstart_besetzt_die_Plätze_und_zeigt_Wort_Tastatur_und_Rangliste()
        ' The two named players take seats 1 and 2; zero to six computer opponents fill seats from
        ' 3 on, so the last sits at seat 2 + Gegner.
        Dim H = Starten("Anna", "Bert")
        Assert.True(H.Visible)
        Assert.False(Formulare.Startfenster.Visible)
        Dim Plätze = CType(Feld(H, "Spielerdaten"), Array)
        Dim Gegner As Integer = Feld(H, "Gegner")
        Assert.InRange(Gegner, 0, 6)
        Assert.Equal("Anna", Feld(Plätze(1), "Name"))
        Assert.Equal("Bert", Feld(Plätze(2), "Name"))
        If Gegner > 0 Then Assert.Equal("Gegner " & Gegner, Feld(Plätze(2 + Gegner), "Name"))
        Assert.Equal("Anna", H.Label39.Text)

        ' WortNr picks the key WortNNNNN in wortschatz.ini, so 42 gives Wort00042=; the hidden
        ' word shows one underscore per character plus its length, so a five-letter word reads
        ' _____ (5).
        Dim Schlüssel = "Wort" & Format(Feld(H, "WortNr"), "00000") & "="
        Dim Wort = IO.File.ReadLines(IO.Path.Combine(Daten, "wortschatz.ini")).First(Function(Z) Z.StartsWith(Schlüssel)).Substring(Schlüssel.Length)
        Assert.Equal(New String("_"c, Wort.Length) & " (" & Wort.Length & ")", H.Label1.Text)

        ' Slot 0 of Tasten is skipped; the other 37 keys are space, apostrophe, hyphen, A to Z and
        ' eight further letters, all inside GroupBox1 and overlapping none of the labels or
        ' buttons.
        Dim Tasten = CType(Feld(H, "Tasten"), Label()).Skip(1).ToList
        Assert.Equal(" '-ABCDEFGHIJKLMNOPQRSTUVWXYZÀÄÉÈÑÖßÜ", String.Concat(Tasten.Select(Function(T) T.Text)))
        Dim Belegt = {H.Label39, H.Label40, H.Label41, H.Button1, H.Button2, H.Button3}
        For Each T In Tasten
            Assert.Same(H.GroupBox1, T.Parent)
            Assert.DoesNotContain(Belegt, Function(C) C.Bounds.IntersectsWith(T.Bounds))
        Next
    End Sub

    <Fact>
    Sub Startfenster_weist_leere_und_neunte_Namen_und_leere_Spiele_ab()
        Dim S = Formulare.Startfenster
        S.Show()
        ' With no names Button2 is refused and the start window stays up.
        S.Button2.PerformClick()
        Assert.True(S.Visible)
        For Each Name In {"", "   ", "A", "B", "C", "D", "E", "F", "G", "H", "I"}
            S.TextBox1.Text = Name
            S.Button1.PerformClick()
        Next
        Assert.Equal({"A", "B", "C", "D", "E", "F", "G", "H"}, S.ListBox2.Items.Cast(Of String))
        S.Button2.PerformClick()
        ' Eight players fill every seat, leaving none for computer opponents.
        Assert.Equal(0, Feld(Formulare.Hauptfenster, "Gegner"))
    End Sub

    <Fact>
    Sub Klick_auf_Taste_deckt_jeden_Treffer_auf_und_färbt_Fehler_rot()
        Dim H = Starten("Anna")
        Dim Wort As String = Feld(H, "RestWort")
        ' The first letter is a sure hit, and Anzahl counts each place it occurs, since one click
        ' uncovers them all.
        Dim Treffer = UCase(Wort(0))
        Dim Anzahl = UCase(Wort).Count(Function(Z) Z = Treffer)
        Klicken(H, Treffer)
        Assert.Equal(Color.Green, Taste(H, Treffer).BackColor)
        Assert.Equal(Anzahl, CStr(Feld(H, "RateWort")).Count(Function(Z) UCase(Z) = Treffer))
        ' Each uncovered place scores the letter's value, so a letter worth 2 occurring three
        ' times gives 6.
        Assert.Equal(Anzahl * H.BuchstabenWert(Treffer), Feld(H, "Punkte"))
        Assert.Equal("Punkte: " & Feld(H, "Punkte"), H.Label40.Text)

        Dim Bild = H.PictureBox1.Image
        ' The first key whose text is not in the capitalized word is a sure miss: it subtracts its
        ' value once and swaps the picture.
        Dim Fehler = CType(Feld(H, "Tasten"), Label()).Skip(1).First(Function(T) Not UCase(Wort).Contains(T.Text)).Text
        Klicken(H, Fehler)
        Assert.Equal(Color.Red, Taste(H, Fehler).BackColor)
        Assert.Equal(1, Feld(H, "Fehler"))
        Assert.Equal(Anzahl * H.BuchstabenWert(Treffer) - H.BuchstabenWert(Fehler), Feld(H, "Punkte"))
        Assert.NotSame(Bild, H.PictureBox1.Image)
    End Sub

    <Fact>
    Sub Getippter_Buchstabe_zählt_wie_ein_Klick_und_ein_zweites_Mal_nicht()
        Dim H = Starten("Anna")
        Dim Wort As String = Feld(H, "RestWort")
        ' Typing the small letter must mark the capital's key, so typed input ignores case.
        Dim Zeichen = LCase(Wort(0))
        Tippen(H, Zeichen)
        Assert.Equal(Color.Green, Taste(H, UCase(Zeichen)).BackColor)
        Assert.Equal(Wort(0), CStr(Feld(H, "RateWort"))(0))
        Dim Punkte = Feld(H, "Punkte")
        ' Repeating the letter in either case neither scores again nor counts as a miss.
        Tippen(H, Zeichen)
        Tippen(H, UCase(Zeichen))
        Assert.Equal(Punkte, Feld(H, "Punkte"))
        Assert.Equal(0, Feld(H, "Fehler"))
    End Sub

    <Fact>
    Sub Computergegner_rät_selbst_bei_gesperrten_Tasten()
        ' The turn now belongs to the first computer opponent, with every button, every key and
        ' typing locked.
        Dim H = Computerzug()
        Assert.Equal("Gegner 1", H.Label39.Text)
        Assert.False(H.Button1.Enabled Or H.Button2.Enabled Or H.Button3.Enabled Or H.KeyPreview)
        Dim Tasten = CType(Feld(H, "Tasten"), Label()).Skip(1).ToList
        Assert.All(Tasten, Sub(T) Assert.False(T.Enabled))
        Assert.InRange(H.Timer2.Interval, 100, Now.Year)
        ' The opponent still guesses through Timer2, until at least two keys show a color other
        ' than gray.
        Assert.True(Warten(Function() Tasten.Where(Function(T) T.BackColor <> Color.Gray).Count >= 2))
    End Sub

    <Fact>
    Sub Rundenuhr_zählt_Sekunden_und_Hundertstel()
        Dim H = Starten("Anna")
        ' Comparing text works because the clock is zero-padded at fixed width: Zeit: 00 S 99 H
        ' sorts below Zeit: 01 S.
        Assert.True(Warten(Function() H.Label41.Text >= "Zeit: 01 S"))
        Assert.Matches("^Zeit: 01 S \d\d H$", H.Label41.Text)
    End Sub

    <Fact>
    Sub Rundenende_zeigt_Definition_speichert_und_zählt_die_nächste_Runde_dazu()
        Dim H = Starten("Anna")
        Dim Schlüssel = "Wort" & Format(Feld(H, "WortNr"), "00000")
        Dim Wort As String = Feld(H, "RestWort")
        ' A lost round shows the word's definition and the word in red, and saves one entry, so
        ' Max is 1.
        Assert.True(Rundenende(H, AddressOf Verlieren))
        Assert.Equal(IniWert("definition.ini", "Definition", Schlüssel), H.Label2.Text)
        Assert.Equal(Wort & " (" & Wort.Length & ")", H.Label1.Text)
        Assert.Equal(Color.Red, H.Label1.ForeColor)
        Dim Verloren As Integer = Feld(H, "Punkte")
        Assert.Equal("Anna", H.ListView1.Items(0).SubItems(1).Text)
        Assert.Equal(CStr(Verloren), H.ListView1.Items(0).SubItems(2).Text)
        Assert.Equal("1", IniWert("Savegame.ini", "Spielstände", "Max"))

        ' A found word stays white, and its points add to the same row.
        H = Starten("Anna")
        Wort = Feld(H, "RestWort")
        ' Clicking each distinct letter once finds the word without a miss.
        Assert.True(Rundenende(H, Sub() UCase(Wort).Distinct.ToList.ForEach(Sub(Zeichen) Klicken(H, Zeichen))))
        Assert.Equal(Wort & " (" & Wort.Length & ")", H.Label1.Text)
        Assert.Equal(Color.White, H.Label1.ForeColor)
        Assert.Equal("1", IniWert("Savegame.ini", "Spielstände", "Max"))
        ' A loss of -20 followed by a find of 15 would store -5 in Platz1.
        Assert.Equal(CStr(Verloren + Feld(H, "Punkte")), IniWert("Savegame.ini", "Platz1", "Punkte"))
        Assert.Single(H.ListView1.Items)
    End Sub

    <Fact>
    Sub Rangliste_sortiert_nach_Punkten_pro_Zeit_mit_Farben_von_Grün_bis_Rot()
        Dim Sekunde = 1 / 86400
        ' Times are stored in days, so 10 * Sekunde is ten seconds; the second entry uses a
        ' decimal comma, the others Str's point.
        IO.File.WriteAllText(IO.Path.Combine(Daten, "Savegame.ini"), "[Spielstände]" & vbLf & "Max=4" & vbLf &
            "[Platz1]" & vbLf & "Name=Cora" & vbLf & "Punkte=10" & vbLf & "Zeit=" & Str(10 * Sekunde) & vbLf &
            "[Platz2]" & vbLf & "Name=Dirk" & vbLf & "Punkte=30" & vbLf & "Zeit=" & Replace(Str(1.5 * Sekunde), ".", ",") & vbLf &
            "[Platz3]" & vbLf & "Name=Emil" & vbLf & "Punkte=20" & vbLf & "Zeit=" & Str(100 * Sekunde) & vbLf &
            "[Platz4]" & vbLf & "Name=Fine" & vbLf & "Punkte=20" & vbLf & "Zeit=" & Str(10 * Sekunde) & vbLf)
        Dim H = Starten("Anna")
        Assert.True(Rundenende(H, AddressOf Verlieren))
        Dim Zeilen = H.ListView1.Items.Cast(Of ListViewItem).ToList
        ' Rank goes by points per second: 30/1.5 = 20, 20/10 = 2, 10/10 = 1, 20/100 = 0.2, and the
        ' new lost round comes last.
        Assert.Equal({"Dirk", "Fine", "Cora", "Emil", "Anna"}, Zeilen.Select(Function(Z) Z.SubItems(1).Text))
        ' 1.5 seconds reads as 01 S 50 H, and the rate of 20 is checked to six places.
        Assert.Equal("01 S 50 H", Zeilen(0).SubItems(3).Text)
        Assert.Equal(20, CDbl(Zeilen(0).SubItems(4).Text), 6)
        ' Colors step from green through yellow to red by rank, with halfway mixes between them.
        Assert.Equal({Color.Green.ToArgb, Color.FromArgb(128, 192, 0).ToArgb, Color.Yellow.ToArgb, Color.FromArgb(255, 127, 0).ToArgb, Color.Red.ToArgb},
                     Zeilen.Select(Function(Z) Z.ForeColor.ToArgb))
        Assert.Equal(Color.Black, Zeilen(4).BackColor)
    End Sub

    <Fact>
    Sub Nächster_Spieler_fragt_nach_und_berechnet_die_offenen_Buchstaben()
        Dim H = Starten("Anna", "Bert")
        Dim Wort As String = Feld(H, "RestWort")
        Klicken(H, UCase(Wort(0)))
        Antworten(Sub(F) F.DialogResult = DialogResult.No)
        H.Button1.PerformClick()
        Assert.Equal("Anna", H.Label39.Text)
        Assert.False(IO.File.Exists(IO.Path.Combine(Daten, "Savegame.ini")))

        ' The open letters' value sums RestWort's characters other than ChrW(&H7F).
        Dim Offen = CStr(Feld(H, "RestWort")).Where(Function(Z) Z <> ChrW(&H7F)).Sum(Function(Z) H.BuchstabenWert(Z))
        Dim Punkte As Integer = Feld(H, "Punkte")
        ' Mono's message box keeps its icon in alert_type.
        Dim Symbol As Object = Nothing
        Antworten(Sub(F)
                      Symbol = Feld(F, "alert_type")
                      F.DialogResult = DialogResult.Yes
                  End Sub)
        ' Yes ends the turn through a box with the question icon: the score less the open letters
        ' is saved and the next player starts at zero.
        H.Button1.PerformClick()
        Assert.Equal("Question", Symbol.ToString)
        Assert.Equal(CStr(Punkte - Offen), IniWert("Savegame.ini", "Platz1", "Punkte"))
        Assert.Equal("Bert", H.Label39.Text)
        Assert.Equal("Punkte: 0", H.Label40.Text)
    End Sub

    <Fact>
    Sub Spielregeln_zeigen_ihre_Texte_und_die_Buchstabentabelle()
        Dim H = Starten("Anna")
        Dim Regeln As Global.Galgen.RegelFenster = Nothing
        Antworten(Sub(F)
                      Regeln = F
                      F.Close()
                  End Sub)
        H.Button2.PerformClick()
        ' Each rule text runs past 100 characters, and the table has one row per key, 37 in all.
        Assert.All({Regeln.Label2, Regeln.Label11, Regeln.Label13, Regeln.Label7}, Sub(L) Assert.True(Len(L.Text) > 100))
        Assert.Equal(37, Regeln.ListView1.Items.Count)
    End Sub

    <Fact>
    Sub Spiel_beenden_fragt_nach_berechnet_und_schreibt_die_Restzeit()
        Dim H = Starten("Anna")
        Warten(Function() False, 1.2)
        ' Nothing is guessed, so the whole word's letter values are lost and saved as a negative
        ' score.
        Dim Offen = CStr(Feld(H, "RestWort")).Sum(Function(Z) H.BuchstabenWert(Z))
        Dim Symbol As Object = Nothing
        Antworten(Sub(F)
                      Symbol = Feld(F, "alert_type")
                      F.DialogResult = DialogResult.Yes
                  End Sub, Sub(Info) Info.Close())
        H.Button3.PerformClick()
        Assert.Equal("Question", Symbol.ToString)
        ' The main window is gone, the start window is back, and RegZeit is written to Galgen.ini
        ' as Restzeit.
        Assert.True(H.IsDisposed)
        Assert.True(Formulare.Startfenster.Visible)
        Assert.Equal(CStr(-Offen), IniWert("Savegame.ini", "Platz1", "Punkte"))
        Assert.Equal(CStr(Feld(H, "RegZeit")), IniWert("Galgen.ini", "Einstellungen", "Restzeit"))
        Assert.True(Feld(H, "RegZeit") < 0)
    End Sub

    <Fact>
    Sub Spiel_lässt_sich_im_Computerzug_nicht_schließen()
        Dim H = Computerzug()
        ' Close during a computer turn is refused: the window stays open.
        H.Close()
        Assert.False(H.IsDisposed)
        Assert.True(H.Visible)
    End Sub

    <Fact>
    Sub Infofenster_zeigt_Titel_und_Version_dann_das_Startfenster()
        Dim H = Starten("Anna")
        Dim Titel As String = Nothing
        Antworten(Sub(F)
                      Dim Info As Global.Galgen.AboutBox1 = F
                      Titel = Info.Label1.Text & " / " & Info.Label2.Text
                      ' The about box comes before the start window is shown again.
                      Assert.False(Formulare.Startfenster.Visible)
                      Info.OK.PerformClick()
                  End Sub)
        H.Close()
        Assert.Equal(Global.Galgen.My.MyProject.Application.Info.Title & " / Version " & Global.Galgen.My.MyProject.Application.Info.Version.ToString, Titel)
        Assert.True(Formulare.Startfenster.Visible)
    End Sub
End Class
