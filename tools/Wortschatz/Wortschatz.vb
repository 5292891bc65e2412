''' <summary>
''' Builds wortschatz.ini and definition.ini for the game from Debian's openthesaurus-de-text, one
''' synonym set a line, terms split by ";". A line whose first term, with notes in parentheses
''' taken out and trimmed, has only characters with a key gives the word; its other terms are the
''' definition under the same key number. The game draws from 23,984 words.
''' Call: Wortschatz openthesaurus.txt Zielordner
''' </summary>
Module Wortschatz
    Const Tasten As String = " '-ABCDEFGHIJKLMNOPQRSTUVWXYZÀÄÉÈÑÖßÜ"
    Const Anzahl As Integer = 23984

    Sub Main(Argumente() As String)
        Dim Wörter As New Text.StringBuilder("[Wortschatz]" & vbLf)
        Dim Definitionen As New Text.StringBuilder("[Definition]" & vbLf)
        Dim Nr As Integer = 0
        For Each Zeile As String In IO.File.ReadLines(Argumente(0), Text.Encoding.UTF8)
            Dim Begriffe() As String = Split(Zeile, ";")
            Dim Wort As String = Text.RegularExpressions.Regex.Replace(Begriffe(0), "\([^)]*\)", "").Trim
            Dim Passt As Boolean = Wort <> "" And Not Zeile.StartsWith("#")
            For Each Zeichen As Char In UCase(Wort)
                If InStr(Tasten, Zeichen) = 0 Then Passt = False
            Next
            If Passt Then
                Wörter.Append("Wort" & Format(Nr, "00000") & "=" & Wort & vbLf)
                Definitionen.Append("Wort" & Format(Nr, "00000") & "=" & String.Join(", ", Begriffe, 1, Begriffe.Length - 1) & vbLf)
                Nr += 1
                If Nr = Anzahl Then Exit For
            End If
        Next
        IO.Directory.CreateDirectory(Argumente(1))
        IO.File.WriteAllText(IO.Path.Combine(Argumente(1), "wortschatz.ini"), Wörter.ToString)
        IO.File.WriteAllText(IO.Path.Combine(Argumente(1), "definition.ini"), Definitionen.ToString)
    End Sub
End Module
