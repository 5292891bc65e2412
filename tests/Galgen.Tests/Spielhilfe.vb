''' <summary>
''' Drives the game's windows in the test's own thread, as the program joins them: the default
''' form instances of Galgen, its data folder beside the test, and answers to modal dialogs.
''' </summary>
Public MustInherit Class Spielhilfe
    Implements IDisposable

    Protected ReadOnly Daten As String = IO.Path.Combine(Global.Galgen.My.MyProject.Application.Info.DirectoryPath, "data")
    Friend ReadOnly Formulare As Global.Galgen.My.MyProject.MyForms = Global.Galgen.My.MyProject.Forms

    ''' <summary>
    ''' Every test starts without saved scores and without Galgen.ini.
    ''' </summary>
    Sub New()
        IO.File.Delete(IO.Path.Combine(Daten, "Savegame.ini"))
        IO.File.Delete(IO.Path.Combine(Daten, "Galgen.ini"))
    End Sub

    Sub Dispose() Implements IDisposable.Dispose
        Formulare.Hauptfenster = Nothing
        Formulare.Startfenster = Nothing
    End Sub

    ''' <summary>
    ''' Names the players in the start window and starts the game.
    ''' </summary>
    Function Starten(ParamArray Namen() As String) As Global.Galgen.Hauptfenster
        Formulare.Hauptfenster = Nothing
        Formulare.Startfenster.Show()
        Formulare.Startfenster.ListBox2.Items.Clear()
        For Each Name In Namen
            Formulare.Startfenster.TextBox1.Text = Name
            Formulare.Startfenster.Button1.PerformClick()
        Next
        Formulare.Startfenster.Button2.PerformClick()
        Return Formulare.Hauptfenster
    End Function

    ''' <summary>
    ''' A game of one player whose second seat is a computer opponent, at the opponent's turn:
    ''' the first round is left through Nächster Spieler.
    ''' </summary>
    Function Computerzug() As Global.Galgen.Hauptfenster
        Dim H As Global.Galgen.Hauptfenster
        Do
            H = Starten("Anna")
        Loop Until Feld(H, "Gegner") > 0
        Antworten(Sub(F) F.DialogResult = DialogResult.Yes)
        H.Button1.PerformClick()
        Return H
    End Function

    Shared Function Feld(Objekt As Object, Name As String) As Object
        Return Objekt.GetType.GetField(Name, BindingFlags.Public Or BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(Objekt)
    End Function

    Shared Function Taste(H As Global.Galgen.Hauptfenster, Zeichen As String) As Label
        Return CType(Feld(H, "Tasten"), Label()).First(Function(T) T IsNot Nothing AndAlso T.Text = Zeichen)
    End Function

    ''' <summary>
    ''' Clicks the key through its Click event, as the mouse does.
    ''' </summary>
    Shared Sub Klicken(H As Global.Galgen.Hauptfenster, Zeichen As String)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(Taste(H, Zeichen), {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Types a character into the main window, which gets it through KeyPreview.
    ''' </summary>
    Shared Sub Tippen(H As Global.Galgen.Hauptfenster, Zeichen As Char)
        Assert.True(H.KeyPreview)
        GetType(Control).GetMethod("OnKeyPress", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(H, {New KeyPressEventArgs(Zeichen)})
    End Sub

    ''' <summary>
    ''' Eleven keys whose letters are not in the word.
    ''' </summary>
    Shared Sub Verlieren(H As Global.Galgen.Hauptfenster)
        Dim Wort As String = UCase(Feld(H, "RestWort"))
        For Each T In CType(Feld(H, "Tasten"), Label()).Skip(1).Where(Function(K) Not Wort.Contains(K.Text)).Take(11)
            Klicken(H, T.Text)
        Next
    End Sub

    ''' <summary>
    ''' Plays Züge to the round's end, whose registration dialog (no valid key is stored in a test)
    ''' gets Antwort or is closed; true once the round's end has run.
    ''' </summary>
    Shared Function Rundenende(H As Global.Galgen.Hauptfenster, Züge As Action(Of Global.Galgen.Hauptfenster), Optional Antwort As Action(Of Form) = Nothing) As Boolean
        Dim Gefragt As Boolean
        Antworten(Sub(F)
                      Gefragt = True
                      If Antwort Is Nothing Then F.Close() Else Antwort(F)
                  End Sub)
        Züge(H)
        Return Warten(Function() Gefragt And Not H.Timer1.Enabled)
    End Function

    ''' <summary>
    ''' Pumps the message loop until Bedingung holds or ten seconds pass.
    ''' </summary>
    Shared Function Warten(Bedingung As Func(Of Boolean), Optional Sekunden As Double = 10) As Boolean
        Dim Ende As Date = Now.AddSeconds(Sekunden)
        Do Until Bedingung() Or Now > Ende
            Application.DoEvents()
            Threading.Thread.Sleep(5)
        Loop
        Return Bedingung()
    End Function

    ''' <summary>
    ''' Hands the next modal dialogs, one by one, to the answers in turn; a message box closes by
    ''' its DialogResult. After each, the next is looked for once that dialog is gone.
    ''' </summary>
    Shared Sub Antworten(ParamArray Antwort() As Action(Of Form))
        Dim Uhr As New Timer With {.Interval = 50}
        Dim Beantwortet As Integer
        Dim Offen As Form = Nothing
        AddHandler Uhr.Tick, Sub()
                                 If Offen IsNot Nothing AndAlso Offen.Visible Then Exit Sub
                                 Offen = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(F) F.Modal And F.Visible)
                                 If Offen Is Nothing Then Exit Sub
                                 Beantwortet += 1
                                 If Beantwortet = Antwort.Length Then Uhr.Dispose()
                                 Antwort(Beantwortet - 1)(Offen)
                             End Sub
        Uhr.Start()
    End Sub

    Function IniWert(Datei As String, Sektion As String, Schlüssel As String) As String
        Dim Ini As New Global.Galgen.IniDatei With {.Pfad = IO.Path.Combine(Daten, Datei)}
        Return Ini.WertLesen(Sektion, Schlüssel, Nothing, 1024)
    End Function
End Class
