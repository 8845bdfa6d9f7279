' Part of the Office stand-ins (see Excel.vb and Word.vb): where they show what the program made
' visible, since no Office window exists here.
Friend Module Uscita

    ''' <summary>
    ''' Writes the text to the file named in the folder given by OFFICE_STUB_DIR (the temp folder
    ''' when it is unset) and prints its path.
    ''' </summary>
    Friend Sub Scrivi(ByVal nome As String, ByVal testo As String)
        Dim cartella = Environment.GetEnvironmentVariable("OFFICE_STUB_DIR")
        If String.IsNullOrEmpty(cartella) Then cartella = IO.Path.GetTempPath()
        IO.Directory.CreateDirectory(cartella)
        Dim percorso = IO.Path.Combine(cartella, nome)
        IO.File.WriteAllText(percorso, testo, New Text.UTF8Encoding(False))
        Console.WriteLine(percorso)
    End Sub

End Module
