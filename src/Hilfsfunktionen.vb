''' <summary>
''' Random numbers, day numbers, the clock text and capitals for Hauptfenster.
''' </summary>
Module Hilfsfunktionen
    Private Zufall As New Random

    ''' <summary>
    ''' A random whole number from Von to Bis, both included.
    ''' </summary>
    Function Zufallszahl(Von As Integer, Bis As Integer) As Integer
        Zufallszahl = Zufall.Next(Von, Bis + 1)
    End Function

    ''' <summary>
    ''' The date and time in Text, as Now.ToString writes it, as days with the time of day as
    ''' the fraction.
    ''' </summary>
    Function DatumZuZahl(Text As String) As Double
        DatumZuZahl = CDate(Text).ToOADate
    End Function

    ''' <summary>
    ''' The span from Von to Bis, both in days, as whole seconds and hundredths: "07 S 25 H".
    ''' </summary>
    Function RestZeit(Von As Double, Bis As Double) As String
        Dim Hundertstel As Long
        ' Rounding first keeps 1.5 s from reading as 1 S 49 H through the binary fraction.
        Hundertstel = Int(Math.Round((Bis - Von) * 8640000, 3))
        RestZeit = Format(Hundertstel \ 100, "00") & " S " & Format(Hundertstel Mod 100, "00") & " H"
    End Function

    ''' <summary>
    ''' Text in capitals. Every character maps onto one, so the length is kept; ß stays ß.
    ''' </summary>
    Function Großbuchstaben(Text As String) As String
        Großbuchstaben = UCase(Text)
    End Function
End Module
