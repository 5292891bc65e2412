''' <summary>
''' Runs a hangman game for up to eight seats, human or computer, on one form. Load builds the 37
''' letter keys from tastatur.ini and fills the seats. NächsterSpieler starts each round: it draws a
''' word from wortschatz.ini, resets the round state and hands input either to the human (keyboard
''' or on-screen keys) or to Timer2, which guesses for a computer seat. Every guess path updates the
''' same shared fields (RateWort, RestWort, Punkte, Fehler) and recolours the keys. Timer1 detects
''' the end of the round, and Punktespeichern then adds the result to Savegame.ini, re-sorts it and
''' redraws the ranking. The shared IniDatei changes its Pfad before each group of reads or writes,
''' so every method sets the path it needs first.
''' </summary>
Public Class Hauptfenster

    Public SpielstandNummer As Integer

    ''' <summary>
    ''' One seat's name and colour; the colour tints the key panel during that seat's turn and the
    ''' seat's row in the ranking.
    ''' </summary>
    Structure tSpielerDaten
        Dim Name As String
        Dim Farbe As Drawing.Color
    End Structure

    ''' <summary>
    ''' Index 0 stays empty; keys 1 to 37 are created in Load. A key's BackColor holds its state for
    ''' the round: Gray means untried, Green a hit and Red a miss, and every guess handler checks
    ''' for Gray before acting.
    ''' </summary>
    Dim Tasten(37) As Label
    Dim Ini As New IniDatei
    ''' <summary>
    ''' Seats 1 to Spieler are human and seats Spieler+1 to Spieler+Gegner are computer-controlled;
    ''' later code tells the two apart by comparing Reihe with Spieler.
    ''' </summary>
    Dim Spieler As Integer
    Dim Gegner As Integer

    ''' <summary>
    ''' The 1-based seat whose turn it is; it indexes Spielerdaten and wraps after the last seat.
    ''' </summary>
    Dim Reihe As Integer
    ''' <summary>
    ''' Only indices 1 to 8 are used. Gegner's upper bound of 8 minus Spieler is what keeps the
    ''' total within these eight seats.
    ''' </summary>
    Dim Spielerdaten(8) As tSpielerDaten
    Dim Punkte As Integer
    ''' <summary>
    ''' RateWort is the pattern the player sees, with "_" for each character not yet found. RestWort
    ''' is the solution, where each found character is overwritten with ChrW(&amp;H7F) so it cannot
    ''' match again and is left out of forfeit deductions.
    ''' </summary>
    Dim RateWort As String
    Dim RestWort As String
    ''' <summary>
    ''' One key number shared by wortschatz.ini and definition.ini, so a word and its definition
    ''' line up.
    ''' </summary>
    Dim WortNr As Integer
    ''' <summary>
    ''' Misses in this round. Eleven ends the round, and the value also selects the gallows picture
    ''' galgen00 to galgen11.
    ''' </summary>
    Dim Fehler As Integer
    ''' <summary>
    ''' Both values are in days: a day number plus milliseconds divided by 86400000.
    ''' SpielStandAnzeigen multiplies by 86400 to get seconds.
    ''' </summary>
    Dim StartZeit As Double
    Dim Zeit As Double
    ''' <summary>
    ''' True from NächsterSpieler until Timer1 sees the round end. While it is set, Button1 and
    ''' Button3 ask for confirmation and charge a forfeit, and closing is blocked during a computer
    ''' turn.
    ''' </summary>
    Dim ImSpiel As Boolean
    ''' <summary>
    ''' Countdown loaded from Galgen.ini and lowered by Timer3 during rounds. After a round, a value
    ''' of 0 or less triggers the password check, and the value is written back on close so it
    ''' carries over to the next session.
    ''' </summary>
    Dim RegZeit As Integer
    Private Sub Hauptfenster_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Static TastenAngelegt As Boolean
        BackColor = Drawing.Color.FromArgb(0, 100, 1)

        ' Points the shared reader at the keyboard layout; each key comes from its own section T1
        ' to T37.
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\tastatur.ini"

        Dim i As Integer
        If Not TastenAngelegt Then
            For i = 1 To 37
                Tasten(i) = New Label
                Tasten(i).AutoSize = False
                Tasten(i).BorderStyle = BorderStyle.FixedSingle
                ' A missing width falls back to 30, while a missing position becomes 0 through Val
                ' of an empty string.
                Tasten(i).Width = Val(Ini.WertLesen("T" & i, "w", 30, 1024))
                Tasten(i).Height = 22
                Tasten(i).Left = Val(Ini.WertLesen("T" & i, "x", "", 1024))
                Tasten(i).Top = Val(Ini.WertLesen("T" & i, "y", "", 1024))
                Tasten(i).Text = Ini.WertLesen("T" & i, "T", "", 1024)
                Tasten(i).TextAlign = System.Drawing.ContentAlignment.MiddleCenter
                ' All keys share one handler, which finds the clicked key by reference among the
                ' 37.
                AddHandler Tasten(i).Click, AddressOf TasteDrücken
                GroupBox1.Controls.Add(Tasten(i))
            Next
        End If

        ' The number of humans is the entry count of the start window's list, and their names are
        ' taken in list order.
        Spieler = Startfenster.ListBox2.Items.Count
        Gegner = Zufallszahl(0, 8 - Startfenster.ListBox2.Items.Count)
        ' Example: 3 names and Gegner 2 give seats 1 to 3 with the listed names and seats 4 and 5
        ' named "Gegner 1" and "Gegner 2".
        For i = 1 To Spieler + Gegner
            If i <= Spieler Then
                Spielerdaten(i).Name = Startfenster.ListBox2.Items(i - 1).ToString
            Else
                Spielerdaten(i).Name = "Gegner " & i - Spieler
            End If
            Spielerdaten(i).Farbe = SpielerFarbe(i)
        Next
        ' The reader now switches to the settings file, so the keyboard file is no longer
        ' addressed.
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Galgen.ini"
        RegZeit = Val(Ini.WertLesen("Einstellungen", "Restzeit", "", 1024))
        ' Starting at 0 makes NächsterSpieler's increment land on seat 1.
        Reihe = 0
        SpielStandAnzeigen()
        NächsterSpieler()
    End Sub
    ''' <summary>
    ''' Fixed colour per seat. Any number outside 1 to 8 leaves the result at Color's default value,
    ''' which is Color.Empty.
    ''' </summary>
    Function SpielerFarbe(SpielerNr As Integer) As Drawing.Color
        Select Case SpielerNr
            Case 1
                SpielerFarbe = Drawing.Color.Black
            Case 2
                SpielerFarbe = Drawing.Color.Blue
            Case 3
                SpielerFarbe = Drawing.Color.Green
            Case 4
                SpielerFarbe = Drawing.Color.Cyan
            Case 5
                SpielerFarbe = Drawing.Color.Red
            Case 6
                SpielerFarbe = Drawing.Color.Magenta
            Case 7
                SpielerFarbe = Drawing.Color.Yellow
            Case 8
                SpielerFarbe = Drawing.Color.White
        End Select
    End Function
    Sub NächsterSpieler()
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\wortschatz.ini"

        ' The key is "Wort" plus the number padded to five digits, e.g. 42 gives "Wort00042".
        WortNr = Zufallszahl(0, 23983)
        RestWort = Ini.WertLesen("Wortschatz", "Wort" & Format(WortNr, "0000#"), "", 1024)
        Punkte = 0
        RateWort = ""
        Fehler = 0
        Zeit = 0
        ' Dividing milliseconds by 86400000 converts them to a fraction of a day, e.g. 500 ms adds
        ' about 0.0000058 to the day value.
        StartZeit = DatumZuZahl(Now.ToString) + Now.Millisecond / 86400000
        Reihe += 1
        ' With 5 seats, the turn after seat 5 returns to seat 1.
        If Reihe > Spieler + Gegner Then Reihe = 1
        Dim i As Integer
        ' One underscore for every character, spaces and hyphens included, so those characters
        ' must be guessed as well; this is why the keyboard has keys for them.
        For i = 1 To Len(RestWort)
            RateWort = RateWort & "_"
        Next
        Label1.Text = RateWort & " (" & Len(RateWort) & ")"
        Label1.ForeColor = Drawing.Color.White
        Label2.Text = ""
        Label39.Text = Spielerdaten(Reihe).Name
        Label40.Text = "Punkte: 0"
        Label41.Text = "Zeit: 00 S 00 H"
        PictureBox1.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/galgen/galgen00.jpg")

        GroupBox1.BackColor = Spielerdaten(Reihe).Farbe
        ' Every key goes back to Gray (untried). Keys are clickable only on a human turn. Key text
        ' is white on a black seat colour and black otherwise, for contrast.
        For i = 1 To 37
            If Reihe <= Spieler Then
                Tasten(i).Enabled = True
                If Spielerdaten(Reihe).Farbe = Drawing.Color.Black Then
                    Tasten(i).ForeColor = Drawing.Color.White
                Else
                    Tasten(i).ForeColor = Drawing.Color.Black
                End If
            Else
                Tasten(i).Enabled = False
                If Spielerdaten(Reihe).Farbe = Drawing.Color.Black Then
                    Tasten(i).ForeColor = Drawing.Color.White
                Else
                    Tasten(i).ForeColor = Drawing.Color.Black
                End If
            End If
            Tasten(i).BackColor = Drawing.Color.Gray
        Next

        If Spielerdaten(Reihe).Farbe = Drawing.Color.Black Then
            Label39.ForeColor = Drawing.Color.White
            Label40.ForeColor = Drawing.Color.White
            Label41.ForeColor = Drawing.Color.White
        Else
            Label39.ForeColor = Drawing.Color.Black
            Label40.ForeColor = Drawing.Color.Black
            Label41.ForeColor = Drawing.Color.Black
        End If

        ' A human turn enables the buttons and KeyPreview, which routes typing to the form's
        ' KeyPress handler. A computer turn disables both and lets Timer2 guess instead.
        If Reihe <= Spieler Then
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            KeyPreview = True
            Timer3.Enabled = True
        Else
            Button1.Enabled = False
            Button2.Enabled = False
            Button3.Enabled = False
            KeyPreview = False
            ' The interval in milliseconds is drawn with a lower bound of 100 and an upper bound
            ' of the current year number.
            Timer2.Interval = Zufallszahl(100, Now.Year)
            Timer2.Enabled = True
            Timer3.Enabled = True
        End If
        ' Timer1 polls for the end of the round; Timer3 counts down RegZeit in both kinds of turn.
        Timer1.Enabled = True
        ImSpiel = True

    End Sub

    Private Sub Timer1_Tick(sender As Object, e As EventArgs) Handles Timer1.Tick
        Dim Passw As String
        Dim Mail As String
        Dim Serie As Integer
        ' Elapsed time in days since StartZeit, refreshed on every tick.
        Zeit = DatumZuZahl(Now.ToString) + Now.Millisecond / 86400000 - StartZeit

        Label41.Text = "Zeit: " & RestZeit(0, Zeit)
        ' The round ends at 11 misses or when no "_" remains in the pattern.
        If Fehler = 11 Or InStr(RateWort, "_") = 0 Then
            Timer1.Enabled = False
            Timer2.Enabled = False
            ' Turning off KeyPreview and the keys, and stopping Timer2, blocks any further guess
            ' after the round ends.
            KeyPreview = False
            Dim i As Integer
            For i = 1 To 37
                Tasten(i).Enabled = False
            Next i
            Ini.Pfad = My.Application.Info.DirectoryPath & "\data\definition.ini"
            Label2.Text = Ini.WertLesen("Definition", "Wort" & Format(WortNr, "0000#"), "", 1024)
            ' After a loss the word is read again from the file, because RestWort now holds
            ' ChrW(&H7F) markers where hits were made.
            If Fehler = 11 Then
                Ini.Pfad = My.Application.Info.DirectoryPath & "\data\wortschatz.ini"
                RestWort = Ini.WertLesen("Wortschatz", "Wort" & Format(WortNr, "0000#"), "", 1024)
                Label1.Text = RestWort & " (" & Len(RestWort) & ")"
                Label1.ForeColor = Drawing.Color.Red
            End If
            ImSpiel = False
            Timer3.Enabled = False
            ' Saving uses Reihe, Punkte and Zeit of the round just finished, so it must run before
            ' NächsterSpieler resets them.
            Punktespeichern()
            ' The buttons are re-enabled even after a computer turn so that a human can move play
            ' on.
            Button1.Enabled = True
            Button2.Enabled = True
            Button3.Enabled = True
            If RegZeit <= 0 Then
                Dim Ok As Boolean
                Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Galgen.ini"
                Passw = Ini.WertLesen("Einstellungen", "Passwort", "", 1024)
                Mail = Ini.WertLesen("Einstellungen", "E-Mail", "", 1024)
                Serie = Val(Ini.WertLesen("Einstellungen", "Serie", "", 1024))
                ' An empty password or e-mail fails at once without computing the expected code.
                If Passw = "" Or Mail = "" Then
                    Ok = False
                Else
                    If Passwortok(Passw, Mail, Serie) Then
                        Ok = True
                    Else
                        Ok = False
                    End If
                End If
                ' The login dialog is shown modally only when the check fails.
                If Not Ok Then
                    Timer1.Enabled = False
                    LoginForm1.ShowDialog()
                End If
                ' The countdown restarts at 600 ticks whatever the outcome of the check.
                RegZeit = 600
            End If

        End If
    End Sub
    ''' <summary>
    ''' This handler only fires while KeyPreview is on, which NächsterSpieler allows only on human
    ''' turns.
    ''' </summary>
    Private Sub Hauptfenster_KeyPress(sender As Object, e As KeyPressEventArgs) Handles MyBase.KeyPress
        Dim RestString As String
        Dim BuchstabeImText As Boolean
        Dim Start As Integer
        Dim Zeichen As Char
        Select Case e.KeyChar
            ' Only letters, Chr(192) to Chr(255), space, hyphen and apostrophe are handled; any
            ' other key is ignored.
            Case "a" To "z", "A" To "Z", Chr(192) To Chr(255), " ", "-", "'"
                Zeichen = Großbuchstaben(e.KeyChar)
                ' A character whose key is no longer Gray was already tried, so repeating it costs
                ' nothing and does nothing.
                For Start = 1 To 37
                    If Tasten(Start).Text = Zeichen And Tasten(Start).BackColor <> Color.Gray Then Exit Sub
                Next
                ' Two passes. The first compares upper-cased forms and the second compares the
                ' typed character as is. Positions matched in the first pass already hold
                ' ChrW(&H7F), so the second pass cannot count them again. Each matched position
                ' adds the letter value, e.g. "e" in "Gegner" matches twice for +2.
                RestString = Großbuchstaben(RestWort)
                BuchstabeImText = False
                For Start = 1 To Len(RestString)
                    If Großbuchstaben(e.KeyChar) = Mid(RestString, Start, 1) Then
                        BuchstabeImText = True
                        Punkte += BuchstabenWert(e.KeyChar)
                        Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                        ' The marker keeps the position from matching later guesses and from
                        ' forfeit deductions.
                        Mid(RestWort, Start, 1) = ChrW(&H7F)
                    End If
                Next
                For Start = 1 To Len(RestWort)
                    If e.KeyChar = Mid(RestWort, Start, 1) Then
                        BuchstabeImText = True
                        Punkte += BuchstabenWert(e.KeyChar)
                        Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                        Mid(RestWort, Start, 1) = ChrW(&H7F)
                    End If
                Next
                If BuchstabeImText Then
                    For Start = 1 To 37
                        ' Colours every key whose text equals the typed or upper-cased character.
                        If Tasten(Start).Text = e.KeyChar Or Tasten(Start).Text = Großbuchstaben(e.KeyChar) Then
                            Tasten(Start).Enabled = False
                            Tasten(Start).BackColor = Drawing.Color.Green
                        End If
                    Next
                Else
                    For Start = 1 To 37
                        If Tasten(Start).Text = e.KeyChar Or Tasten(Start).Text = Großbuchstaben(e.KeyChar) Then
                            Tasten(Start).Enabled = False
                            Tasten(Start).BackColor = Drawing.Color.Red
                        End If
                    Next
                    ' A miss costs one error and the letter's value, e.g. a wrong "x" gives -8.
                    Fehler += 1
                    Punkte -= BuchstabenWert(e.KeyChar)
                End If
                Label1.Text = RateWort & " (" & Len(RateWort) & ")"
                Label40.Text = "Punkte: " & Punkte
                ' The picture follows the miss count, e.g. 3 loads galgen03.jpg.
                PictureBox1.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/galgen/galgen" & Format(Fehler, "0#") & ".jpg")
        End Select
    End Sub
    ''' <summary>
    ''' Letter scores are added per hit and subtracted per miss. Characters not listed score 0.
    ''' </summary>
    Function BuchstabenWert(Buchstabe As Char) As Integer
        Select Case Buchstabe
            Case "A", "a", "D", "d", "E", "e", "I", "i", "N", "n", "R", "r", "S", "s", "T", "t", "U", "u"
                BuchstabenWert = 1
            Case "G", "g", "H", "h", "L", "l", "O", "o"
                BuchstabenWert = 2
            Case "B", "b", "M", "m", "W", "w", "Z", "z"
                BuchstabenWert = 3
            Case "C", "c", "F", "f", "K", "k", "P", "p"
                BuchstabenWert = 4
            Case "J", "j", "V", "v", "Ä", "ä", "Ü", "ü"
                BuchstabenWert = 6
            Case "ß"
                BuchstabenWert = 7
            Case "X", "x", "Ö", "ö"
                BuchstabenWert = 8
            Case "Q", "q", "Y", "y"
                BuchstabenWert = 10
            ' Space and hyphen also carry values, since they are word characters with their own
            ' keys.
            Case " "
                BuchstabenWert = 11
            Case "-"
                BuchstabenWert = 12
            Case "É", "é"
                BuchstabenWert = 15
            Case "À", "à"
                BuchstabenWert = 18
            Case "'", "È", "è", "Ñ", "ñ"
                BuchstabenWert = 20
            Case Else
                BuchstabenWert = 0
        End Select
    End Function
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles Button1.Click
        Dim Start As Integer
        ' When the round is still running, leaving it counts as a loss after confirmation.
        If ImSpiel Then
            If MsgBox("Wenn Sie den nächsten Spieler aufrufen, ohne den Durchgang beendet zu haben, wird dieser als 'Gehängt' gewertet. Trotzdem zum nächsten Spieler wechseln?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Galgenmännchen") = vbYes Then
                ' Forfeit: every character not yet found is deducted, e.g. "Z" and "e" still
                ' hidden cost 3 + 1 = 4 points.
                For Start = 1 To Len(RestWort)
                    If Mid(RestWort, Start, 1) <> ChrW(&H7F) Then Punkte -= BuchstabenWert(Mid(RestWort, Start, 1))
                Next
                ' The result is saved before NächsterSpieler resets the round fields.
                Punktespeichern()
                Timer1.Enabled = False
                Timer2.Enabled = False
                NächsterSpieler()
            End If
        Else
            Timer1.Enabled = False
            Timer2.Enabled = False
            NächsterSpieler()
        End If
    End Sub
    ''' <summary>
    ''' Savegame.ini keeps a count under Spielstände/Max and one section Platz1 to PlatzMax per
    ''' entry, each holding Name, Punkte and Zeit; the ranking is identified by name.
    ''' </summary>
    Sub Punktespeichern()
        Dim PlatzName As String
        Dim ZeitText As String
        Dim VorZeit As String
        Dim VorPunkte As String
        Dim VorName As String
        Dim NachName As String
        Dim NachPunkte As String
        Dim NachZeit As String
        Dim Start As Integer
        Dim Platz As Integer
        Dim SpielstaendeMax As Integer
        Dim VorQuote As Double
        Dim NachQuote As Double
        Dim StringPos As Integer
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Savegame.ini"
        SpielstaendeMax = Val(Ini.WertLesen("Spielstände", "Max", "", 1024))

        Dim Gefunden As Boolean
        Gefunden = False
        ' The round's points and time are added to every slot whose name matches the current
        ' seat's name.
        For Start = 1 To SpielstaendeMax
            PlatzName = Ini.WertLesen("Platz" & Start, "Name", "", 1024)
            If PlatzName = Spielerdaten(Reihe).Name Then
                Dim GesamtPunkte As Integer
                Dim ZeitDauer As Double
                Dim ZeitString As String
                GesamtPunkte = Val(Ini.WertLesen("Platz" & Start, "Punkte", "", 1024))
                GesamtPunkte += Punkte
                Ini.WertSchreiben("Platz" & Start, "Punkte", GesamtPunkte)
                ZeitString = Ini.WertLesen("Platz" & Start, "Zeit", "", 1024)
                ' The stored time may carry a comma as the decimal separator. Val reads only a
                ' period as one, so the comma is replaced first.
                StringPos = InStr(ZeitString, ",")
                If StringPos <> 0 Then Mid(ZeitString, StringPos, 1) = "."
                ZeitDauer = Val(ZeitString)
                ZeitDauer += Zeit
                Ini.WertSchreiben("Platz" & Start, "Zeit", ZeitDauer)
                Gefunden = True
            End If
        Next
        ' An unknown name is appended as a new last slot, and Max grows by one.
        If Gefunden = False Then
            SpielstaendeMax += 1
            Ini.WertSchreiben("Spielstände", "Max", SpielstaendeMax)
            Ini.WertSchreiben("Platz" & SpielstaendeMax, "Name", Spielerdaten(Reihe).Name)
            Ini.WertSchreiben("Platz" & SpielstaendeMax, "Punkte", Punkte)
            Ini.WertSchreiben("Platz" & SpielstaendeMax, "Zeit", Zeit)
        End If
        ' Bubble sort on the file itself: Max passes over adjacent pairs, each swapping all three
        ' fields when the lower slot has the higher points per time. Example: slot 1 has 10 points
        ' in 0.001 days (10000) and slot 2 has 20 in 0.001 (20000), so they swap. With Double
        ' division, a zero time gives Infinity (or NaN for 0/0) and no exception.
        For Start = 1 To SpielstaendeMax
            For Platz = 1 To SpielstaendeMax - 1
                VorZeit = Ini.WertLesen("Platz" & Platz, "Zeit", "", 1024)
                VorPunkte = Ini.WertLesen("Platz" & Platz, "Punkte", "", 1024)
                VorName = Ini.WertLesen("Platz" & Platz, "Name", "", 1024)
                ZeitText = VorZeit
                StringPos = InStr(ZeitText, ",")
                If StringPos <> 0 Then Mid(ZeitText, StringPos, 1) = "."
                VorQuote = Val(VorPunkte) / Val(ZeitText)
                NachZeit = Ini.WertLesen("Platz" & Platz + 1, "Zeit", "", 1024)
                NachPunkte = Ini.WertLesen("Platz" & Platz + 1, "Punkte", "", 1024)
                NachName = Ini.WertLesen("Platz" & Platz + 1, "Name", "", 1024)
                ZeitText = NachZeit
                StringPos = InStr(ZeitText, ",")
                If StringPos <> 0 Then Mid(ZeitText, StringPos, 1) = "."
                NachQuote = Val(NachPunkte) / Val(ZeitText)
                If NachQuote > VorQuote Then
                    Ini.WertSchreiben("Platz" & Platz, "Zeit", NachZeit)
                    Ini.WertSchreiben("Platz" & Platz, "Punkte", NachPunkte)
                    Ini.WertSchreiben("Platz" & Platz, "Name", NachName)
                    Ini.WertSchreiben("Platz" & Platz + 1, "Zeit", VorZeit)
                    Ini.WertSchreiben("Platz" & Platz + 1, "Punkte", VorPunkte)
                    Ini.WertSchreiben("Platz" & Platz + 1, "Name", VorName)
                End If
            Next
        Next
        ' The ranking is redrawn from the file after the re-sort.
        SpielStandAnzeigen()
    End Sub
    Sub SpielStandAnzeigen()
        ' Columns per row: rank, name, total points, total time, and points per second.
        ListView1.Items.Clear()
        Dim ZeitText As String
        Dim PlatzPunkte As Integer
        Dim Platz As Integer
        Dim PlatzName As String
        Dim Max As Integer
        Dim Start As Integer
        Dim Pos As Integer
        Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Savegame.ini"
        Max = Val(Ini.WertLesen("Spielstände", "Max", "", 1024))
        For Platz = 1 To Max
            ListView1.Items.Add(Platz)
            PlatzName = Ini.WertLesen("Platz" & Platz, "Name", "", 1024)

            ListView1.Items(Platz - 1).SubItems.Add(PlatzName)
            For Start = 1 To Spieler + Gegner
                ' A row takes the background colour of a seat in the current game with the same
                ' name; other names keep the default.
                If Spielerdaten(Start).Name = PlatzName Then ListView1.Items(Platz - 1).BackColor = Spielerdaten(Start).Farbe
            Next
            PlatzPunkte = Val(Ini.WertLesen("Platz" & Platz, "Punkte", "", 1024))
            ListView1.Items(Platz - 1).SubItems.Add(PlatzPunkte)
            ZeitText = Ini.WertLesen("Platz" & Platz, "Zeit", "", 1024)
            Pos = InStr(ZeitText, ",")
            If Pos <> 0 Then Mid(ZeitText, Pos, 1) = "."

            ListView1.Items(Platz - 1).SubItems.Add(RestZeit(0, Val(ZeitText)))
            ' Time in days times 86400 gives seconds, e.g. 30 points in 0.0005 days (43.2 s) shows
            ' about 0.69.
            ListView1.Items(Platz - 1).SubItems.Add(PlatzPunkte / (Val(ZeitText) * 86400))
            ListView1.Items(Platz - 1).ForeColor = PlatzFarbe(Platz, Max)
        Next
    End Sub
    ''' <summary>
    ''' Colour for rank Von out of Max: green at the top, yellow in the middle, red at the bottom.
    ''' Max of 1, 2 or 3 uses those colours directly; larger counts interpolate.
    ''' </summary>
    Function PlatzFarbe(Von As Integer, Max As Integer) As Drawing.Color
        Dim GruenFarbe As Drawing.Color = Drawing.Color.Green
        Dim GelbFarbe As Drawing.Color = Drawing.Color.Yellow
        Dim RotFarbe As Drawing.Color = Drawing.Color.Red
        Dim Diff As Integer
        Dim R As Integer
        Dim G As Integer
        Dim B As Integer
        Select Case Max
            Case 1
                PlatzFarbe = GelbFarbe
            Case 2
                If Von = 1 Then PlatzFarbe = GruenFarbe
                If Von = 2 Then PlatzFarbe = RotFarbe
            Case 3
                If Von = 1 Then PlatzFarbe = GruenFarbe
                If Von = 2 Then PlatzFarbe = GelbFarbe
                If Von = 3 Then PlatzFarbe = RotFarbe
            Case Else
                If Max Mod 2 = 0 Then
                    ' Even Max, example 4 with green (0,128,0), yellow (255,255,0) and red
                    ' (255,0,0). Von 1 gives green. Von 2 gives R = 255/3*2 = 170 and G = 128 +
                    ' 127/3*2 ≈ 213, so (170,213,0).
                    If Von - 1 < Max / 2 Then
                        Diff = GelbFarbe.R - GruenFarbe.R
                        R = CInt(GruenFarbe.R + (Diff / (Max - 1)) * ((Von - 1) * 2))
                        Diff = GelbFarbe.G - GruenFarbe.G
                        G = CInt(GruenFarbe.G + (Diff / (Max - 1)) * ((Von - 1) * 2))
                        Diff = GelbFarbe.B - GruenFarbe.B
                        B = CInt(GruenFarbe.B + (Diff / (Max - 1)) * ((Von - 1) * 2))
                        PlatzFarbe = Drawing.Color.FromArgb(255, R, G, B)
                    Else
                        ' The lower half mirrors the upper by distance from the bottom. For Max 4,
                        ' Von 3 has distance 1: G is 255 - 170 = 85, flipped to 170, giving
                        ' (255,170,0). Von 4 has distance 0 and gives pure red.
                        Diff = RotFarbe.R - GelbFarbe.R
                        R = CInt(GelbFarbe.R + (Diff / (Max - 1)) * ((Max - (Von - 1) - 1) * 2))
                        ' Red's green channel is below yellow's, and a negative difference does
                        ' not fit a Byte. It is therefore computed in the Integer G and then taken
                        ' as 255 − G.
                        G = RotFarbe.G
                        Diff = G - GelbFarbe.G
                        G = CInt(GelbFarbe.G + (Diff / (Max - 1)) * ((Max - (Von - 1) - 1) * 2))
                        G = 255 - G
                        Diff = RotFarbe.B - GelbFarbe.B
                        B = CInt(GelbFarbe.B + (Diff / (Max - 1)) * ((Max - (Von - 1) - 1) * 2))
                        PlatzFarbe = Drawing.Color.FromArgb(255, R, G, B)
                    End If

                Else
                    ' Odd Max, example 5, with a step divisor of Int(2.5) = 2. Von 2 gives R =
                    ' CInt(127.5) = 128 and G = CInt(191.5) = 192, since CInt rounds halves to
                    ' even. Von 3 is the middle and gets yellow.
                    If Von < Max / 2 Then
                        Diff = GelbFarbe.R - GruenFarbe.R
                        R = CInt(GruenFarbe.R + Diff / Int(Max / 2) * (Von - 1))
                        Diff = GelbFarbe.G - GruenFarbe.G
                        G = CInt(GruenFarbe.G + Diff / Int(Max / 2) * (Von - 1))
                        Diff = GelbFarbe.B - GruenFarbe.B
                        B = CInt(GruenFarbe.B + Diff / Int(Max / 2) * (Von - 1))
                        PlatzFarbe = Drawing.Color.FromArgb(255, R, G, B)
                    ElseIf Von = Int(Max / 2) + 1 Then
                        PlatzFarbe = GelbFarbe
                    Else
                        ' For Max 5, Von 4 has distance 1 from the bottom: G is CInt(127.5) = 128,
                        ' flipped to 127, giving (255,127,0). Von 5 gives red.
                        Diff = RotFarbe.R - GelbFarbe.R
                        R = CInt(GelbFarbe.R + Diff / Int(Max / 2) * (Max - (Von - 1) - 1))
                        G = RotFarbe.G
                        Diff = G - GelbFarbe.G
                        G = CInt(GelbFarbe.G + Diff / Int(Max / 2) * (Max - (Von - 1) - 1))
                        G = 255 - G
                        Diff = RotFarbe.B - GelbFarbe.B
                        B = CInt(GelbFarbe.B + Diff / Int(Max / 2) * (Max - (Von - 1) - 1))
                        PlatzFarbe = Drawing.Color.FromArgb(255, R, G, B)
                    End If
                End If
        End Select
    End Function

    ''' <summary>
    ''' The computer seat's guess path, fired at random intervals. It draws untried characters and
    ''' then scores them exactly as a typed key would be scored.
    ''' </summary>
    Private Sub Timer2_Tick(sender As Object, e As EventArgs) Handles Timer2.Tick
        Dim Zahl As Integer
        Dim Zeichen As Char
        Dim SelectOK As Boolean
        Dim Start As Integer
        Dim RestString As String
        Dim BuchstabeImText As Boolean
        Do
            ' Each character's chance is the total width of its ranges out of 208399; e.g. 90 is
            ' the only draw that gives an apostrophe. Only upper-case forms are drawn.
            Zahl = Zufallszahl(1, 208399)
            Select Case Zahl
                Case 1 To 89
                    Zeichen = " "
                Case 90
                    Zeichen = "'"
                Case 91 To 155
                    Zeichen = "-"
                Case 156 To 1274, 14106 To 25907
                    Zeichen = "A"
                Case 1275 To 2146, 25908 To 29897
                    Zeichen = "B"
                Case 2147 To 2301, 29898 To 36694
                    Zeichen = "C"
                Case 2302 To 2765, 36695 To 40741
                    Zeichen = "D"
                Case 2766 To 3528, 40742 To 69200
                    Zeichen = "E"
                Case 3529 To 4293, 69201 To 73137
                    Zeichen = "F"
                Case 4294 To 4995, 73138 To 79759
                    Zeichen = "G"
                Case 4996 To 5531, 79760 To 89262
                    Zeichen = "H"
                Case 5532 To 5748, 89263 To 104291
                    Zeichen = "I"
                Case 5749 To 5861, 104292 To 104451
                    Zeichen = "J"
                Case 5862 To 6931, 104452 To 108426
                    Zeichen = "K"
                Case 6932 To 7420, 108427 To 118892
                    Zeichen = "L"
                Case 7421 To 8199, 118893 To 123531
                    Zeichen = "M"
                Case 8200 To 8554, 123532 To 141474
                    Zeichen = "N"
                Case 8555 To 8742, 141475 To 147637
                    Zeichen = "O"
                Case 8743 To 9625, 147638 To 150760
                    Zeichen = "P"
                Case 9626 To 9686, 150760 To 150861
                    Zeichen = "Q"
                Case 9687 To 10230, 150862 To 166440
                    Zeichen = "R"
                Case 10231 To 12102, 166441 To 177311
                    Zeichen = "S"
                Case 12103 To 12669, 177312 To 190115
                    Zeichen = "T"
                Case 12670 To 12895, 190116 To 197952
                    Zeichen = "U"
                Case 12896 To 13330, 197953 To 199362
                    Zeichen = "V"
                Case 13331 To 13736, 199363 To 201152
                    Zeichen = "W"
                Case 13737 To 13740, 201153 To 201370
                    Zeichen = "X"
                Case 13741 To 13746, 201371 To 201706
                    Zeichen = "Y"
                Case 13747 To 14105, 201707 To 203973
                    Zeichen = "Z"
                Case 203974 To 203999, 204768 To 206392
                    Zeichen = "Ä"
                Case 204000 To 204020, 206408 To 207009
                    Zeichen = "Ö"
                Case 204021 To 204066, 207010 To 208399
                    Zeichen = "Ü"
                Case 204067 To 204764
                    Zeichen = "ß"
                Case 204765 To 204767
                    Zeichen = "À"
                Case 206393
                    Zeichen = "È"
                Case 206394 To 206406
                    Zeichen = "É"
                Case 206407
                    Zeichen = "Ñ"
            End Select
            ' A draw is accepted only when a Gray key with exactly that text exists; otherwise
            ' another number is drawn.
            For Start = 1 To 37
                If Tasten(Start).BackColor = Color.Gray And Tasten(Start).Text = Zeichen Then SelectOK = True
            Next

        Loop Until SelectOK

        ' Same two-pass match and marker logic as the keyboard path, so hits on a position are
        ' never counted twice.
        RestString = Großbuchstaben(RestWort)
        BuchstabeImText = False
        For Start = 1 To Len(RestString)
            If Großbuchstaben(Zeichen) = Mid(RestString, Start, 1) Then
                BuchstabeImText = True
                Punkte += BuchstabenWert(Zeichen)
                Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                Mid(RestWort, Start, 1) = ChrW(&H7F)
            End If
        Next
        For Start = 1 To Len(RestWort)
            If Zeichen = Mid(RestWort, Start, 1) Then
                BuchstabeImText = True
                Punkte += BuchstabenWert(Zeichen)
                Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                Mid(RestWort, Start, 1) = ChrW(&H7F)
            End If
        Next
        If BuchstabeImText Then
            For Start = 1 To 37
                If Tasten(Start).Text = Zeichen Or Tasten(Start).Text = Großbuchstaben(Zeichen) Then
                    Tasten(Start).Enabled = False
                    Tasten(Start).BackColor = Drawing.Color.Green
                End If
            Next
        Else
            For Start = 1 To 37
                If Tasten(Start).Text = Zeichen Or Tasten(Start).Text = Großbuchstaben(Zeichen) Then
                    Tasten(Start).Enabled = False
                    Tasten(Start).BackColor = Drawing.Color.Red
                End If
            Next
            Fehler += 1
            Punkte -= BuchstabenWert(Zeichen)
        End If
        Label1.Text = RateWort & " (" & Len(RateWort) & ")"
        Label40.Text = "Punkte: " & Punkte
        PictureBox1.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/galgen/galgen" & Format(Fehler, "0#") & ".jpg")

        ' A fresh interval after each guess keeps the computer's pauses uneven; Timer1 stops this
        ' timer when the round ends.
        Timer2.Interval = Zufallszahl(100, Now.Year)

    End Sub

    Public Sub TasteDrücken(sender As Object, e As EventArgs)
        Dim Zeichen As Char
        Dim Start As Integer
        Dim TastenNr As Integer
        Dim RestString As String
        Dim BuchstabeImText As Boolean
        ' The clicked key is found by reference identity among the 37 labels.
        For Start = 1 To 37
            If sender Is Tasten(Start) Then
                TastenNr = Start
                Exit For
            End If
        Next

        ' Only untried (Gray) keys act, so clicking a used key does nothing.
        If Tasten(TastenNr).BackColor = Color.Gray Then

            ' CChar takes the first character of the key's text.
            Zeichen = CChar(Tasten(TastenNr).Text)

            RestString = Großbuchstaben(RestWort)
            BuchstabeImText = False
            For Start = 1 To Len(RestString)
                If Großbuchstaben(Zeichen) = Mid(RestString, Start, 1) Then
                    BuchstabeImText = True
                    Punkte += BuchstabenWert(Zeichen)
                    Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                    Mid(RestWort, Start, 1) = ChrW(&H7F)
                End If
            Next

            For Start = 1 To Len(RestWort)
                If Zeichen = Mid(RestWort, Start, 1) Then
                    BuchstabeImText = True
                    Punkte += BuchstabenWert(Zeichen)
                    Mid(RateWort, Start, 1) = Mid(RestWort, Start, 1)
                    Mid(RestWort, Start, 1) = ChrW(&H7F)
                End If
            Next

            If BuchstabeImText Then
                For Start = 1 To 37
                    If Tasten(Start).Text = Zeichen Or Tasten(Start).Text = Großbuchstaben(Zeichen) Then
                        Tasten(Start).Enabled = False
                        Tasten(Start).BackColor = Drawing.Color.Green
                    End If
                Next
            Else
                For Start = 1 To 37
                    If Tasten(Start).Text = Zeichen Or Tasten(Start).Text = Großbuchstaben(Zeichen) Then
                        Tasten(Start).Enabled = False
                        Tasten(Start).BackColor = Drawing.Color.Red
                    End If
                Next
                Fehler += 1
                Punkte -= BuchstabenWert(Zeichen)
            End If
            Label1.Text = RateWort & " (" & Len(RateWort) & ")"
            Label40.Text = "Punkte: " & Punkte
            PictureBox1.Image = Drawing.Image.FromFile(My.Application.Info.DirectoryPath & "/galgen/galgen" & Format(Fehler, "0#") & ".jpg")
        End If

    End Sub

    Private Sub Button2_Click(sender As Object, e As EventArgs) Handles Button2.Click
        RegelFenster.ShowDialog()
    End Sub

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        Dim Start As Integer
        ' Same forfeit rule as the next-player button, except that the form then closes.
        If ImSpiel Then
            If MsgBox("Wenn Sie das Spiel beenden, ohne den Durchgang beendet zu haben, wird dieser als 'Gehängt' gewertet. Trotzdem das Spiel beenden?", MsgBoxStyle.YesNo Or MsgBoxStyle.Question, "Galgenmännchen") = vbYes Then
                For Start = 1 To Len(RestWort)
                    If Mid(RestWort, Start, 1) <> ChrW(&H7F) Then Punkte -= BuchstabenWert(Mid(RestWort, Start, 1))
                Next
                Punktespeichern()
                Timer1.Enabled = False
                Timer2.Enabled = False
                Close()
            End If
        Else
            Timer1.Enabled = False
            Timer2.Enabled = False
            Close()
        End If
    End Sub

    Private Sub Hauptfenster_Closing(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Closing is refused during a computer turn that is still running. Otherwise RegZeit is
        ' saved for the next session, the about box is shown, and the start window returns.
        If ImSpiel And Reihe > Spieler Then
            e.Cancel = True
        Else
            Ini.Pfad = My.Application.Info.DirectoryPath & "\data\Galgen.ini"
            Ini.WertSchreiben("Einstellungen", "Restzeit", RegZeit)

            AboutBox1.ShowDialog()
            Startfenster.Show()
        End If
    End Sub

    ''' <summary>
    ''' Builds the expected code and compares it with Pass. The first part takes the e-mail's
    ''' characters at prime positions 2, 3, 5 up to 37 (1-based), each reduced to its character code
    ''' mod 36 and mapped through PassZeichen; it stops once a prime exceeds the e-mail length.
    ''' </summary>
    Function Passwortok(Pass As String, Mail As String, Serie As Integer) As Boolean
        Dim Ziffer As Integer
        Dim Start As Integer
        Dim PassVergleich As String
        PassVergleich = ""
        Start = 0
        Do
            Start = NächstePrimzahl(Start)
            If Start <= Len(Mail) Then
                Ziffer = Asc(Mid(Mail, Start, 1)) Mod 36
                PassVergleich = PassVergleich & PassZeichen(Ziffer)
            End If

        Loop Until Start > Len(Mail) Or Start = 37
        ' The second part writes Serie in base 36 as six digits, most significant first, e.g. 37
        ' gives "000011". A first digit above 35 becomes "-" through PassZeichen.
        Start = Serie
        Dim Stelle As Integer
        Stelle = 6
        Do
            Stelle -= 1
            Ziffer = Int(Start / 36 ^ Stelle)
            PassVergleich = PassVergleich & PassZeichen(Ziffer)
            Start -= (36 ^ Stelle) * Ziffer
        Loop Until Stelle = 0
        If Pass = PassVergleich Then
            Passwortok = True
        Else
            Passwortok = False
        End If
    End Function
    ''' <summary>
    ''' Steps through the primes from 2 to 37. Any other input, including 0 and 37, returns 2, so a
    ''' start value of 0 yields 2.
    ''' </summary>
    Function NächstePrimzahl(VorZahl As Integer) As Integer
        Select Case VorZahl
            Case 2
                NächstePrimzahl = 3
            Case 3
                NächstePrimzahl = 5
            Case 5
                NächstePrimzahl = 7
            Case 7
                NächstePrimzahl = 11
            Case 11
                NächstePrimzahl = 13
            Case 13
                NächstePrimzahl = 17
            Case 17
                NächstePrimzahl = 19
            Case 19
                NächstePrimzahl = 23
            Case 23
                NächstePrimzahl = 29
            Case 29
                NächstePrimzahl = 31
            Case 31
                NächstePrimzahl = 37
            Case Else
                NächstePrimzahl = 2
        End Select
    End Function
    ''' <summary>
    ''' Maps 0 to 9 to "0" to "9" and 10 to 35 to "A" to "Z" (55 + 10 = 65 is "A"; 25 gives "P");
    ''' anything else becomes "-".
    ''' </summary>
    Function PassZeichen(ZeichenNr As Integer) As Char
        Select Case ZeichenNr
            Case 0 To 9
                PassZeichen = Chr(ZeichenNr + 48)
            Case 10 To 35
                PassZeichen = Chr(ZeichenNr + 55)
            Case Else
                PassZeichen = "-"
        End Select
    End Function

    ''' <summary>
    ''' Runs only while a round is active, so RegZeit counts ticks spent in rounds.
    ''' </summary>
    Private Sub Timer3_Tick(sender As Object, e As EventArgs) Handles Timer3.Tick
        RegZeit -= 1

    End Sub
End Class
