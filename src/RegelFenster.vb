Public Class RegelFenster
    ''' <summary>
    ''' InitializeComponent must run first, or every control field stays Nothing.
    ''' </summary>
    Sub New()

        ' Dieser Aufruf ist für den Windows Form-Designer erforderlich.
        InitializeComponent()

    End Sub
End Class
