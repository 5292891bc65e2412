''' <summary>
''' Reads and writes keys of the INI file at Pfad, in UTF-8. Section and key names are compared
''' without regard to case.
''' </summary>
Public Class IniDatei
    Public Pfad As String

    ''' <summary>
    ''' The key's value in that section, at most Länge characters, or Standard where the file, the
    ''' section or the key is missing. Double quotes around the value are taken off.
    ''' </summary>
    Function WertLesen(Sektion As String, Schlüssel As String, Standard As String, Länge As Integer) As String
        Dim Zeilen As List(Of String) = Lesen()
        Dim Ende As Integer
        Dim Zeile As Integer = Suchen(Zeilen, Sektion, Schlüssel, Ende)
        If Zeile < 0 Then
            WertLesen = Standard
        Else
            WertLesen = Zeilen(Zeile).Substring(Zeilen(Zeile).IndexOf("=") + 1).Trim
            If WertLesen.Length >= 2 And WertLesen.StartsWith("""") And WertLesen.EndsWith("""") Then
                WertLesen = WertLesen.Substring(1, WertLesen.Length - 2)
            End If
        End If
        If Len(WertLesen) > Länge Then WertLesen = Left(WertLesen, Länge)
    End Function

    ''' <summary>
    ''' Sets the key's value, adding the key, the section or the file where missing. Every other
    ''' line stays as it is.
    ''' </summary>
    Sub WertSchreiben(Sektion As String, Schlüssel As String, Wert As String)
        Dim Zeilen As List(Of String) = Lesen()
        Dim Ende As Integer
        Dim Zeile As Integer = Suchen(Zeilen, Sektion, Schlüssel, Ende)
        If Zeile >= 0 Then
            Zeilen(Zeile) = Schlüssel & "=" & Wert
        ElseIf Ende >= 0 Then
            Zeilen.Insert(Ende, Schlüssel & "=" & Wert)
        Else
            Zeilen.Add("[" & Sektion & "]")
            Zeilen.Add(Schlüssel & "=" & Wert)
        End If
        IO.File.WriteAllLines(Pfad, Zeilen, New Text.UTF8Encoding(False))
    End Sub

    Private Function Lesen() As List(Of String)
        Lesen = New List(Of String)
        If IO.File.Exists(Pfad) Then Lesen.AddRange(IO.File.ReadAllLines(Pfad, Text.Encoding.UTF8))
    End Function

    ''' <summary>
    ''' The index of the key's line in that section, or -1. Ende is the index after the section's
    ''' last line that is not empty, or -1 where the section is missing.
    ''' </summary>
    Private Function Suchen(Zeilen As List(Of String), Sektion As String, Schlüssel As String, ByRef Ende As Integer) As Integer
        Dim InSektion As Boolean
        Dim Gleich As Integer
        Dim Zeile As String
        Ende = -1
        For i = 0 To Zeilen.Count - 1
            Zeile = Zeilen(i).Trim
            If Zeile.StartsWith("[") And Zeile.EndsWith("]") Then
                InSektion = String.Equals(Zeile.Substring(1, Zeile.Length - 2).Trim, Sektion, StringComparison.OrdinalIgnoreCase)
                If InSektion Then Ende = i + 1
            ElseIf InSektion And Zeile <> "" Then
                Ende = i + 1
                Gleich = Zeile.IndexOf("=")
                If Gleich > 0 AndAlso String.Equals(Zeile.Substring(0, Gleich).Trim, Schlüssel, StringComparison.OrdinalIgnoreCase) Then Return i
            End If
        Next
        Return -1
    End Function
End Class
