' Moves the whole project between the main form's datasets and a plain-text file made of marked
' sections (loads, origins, groups, constraints, analyses, data), each line holding an index and
' fields ended by "*". Salva and Salvaconnome write the file from the tables. Aprifile clears the
' tables and rebuilds them line by line through the aggiungi_* helpers, then mirrors the
' constraints and asks the other modules to refresh. The remembered filename is shared by saving,
' opening and Lavoro_Nuovo. Option Compare Text makes every string comparison here, section
' markers included, ignore case.
Option Compare Text

Module Module_Open_Save
    ''' <summary>
    ''' Path of the current file, or empty when none is chosen. Salvaconnome takes the save dialog's
    ''' name only while this is empty.
    ''' </summary>
    Dim filename As String
    ''' <summary>
    ''' Sizes taken by carica_valori just before each save and used only as loop bounds in
    ''' Salvaconnome.
    ''' </summary>
    Dim ncarichi As Integer
    Dim ngruppi As Integer
    Dim norigini As Integer

    Function get_filename()
        'Restituisce la variabile filename
        get_filename = filename
    End Function

    Sub clear_filename()
        'Resetta il valore della variabile filename
        filename = ""
    End Sub
    ''' <summary>
    ''' Loads are counted as rows, but groups and origins as columns, because those two tables hold
    ''' one column per entry and one row per load plus a leading row 0.
    ''' </summary>
    Private Sub carica_valori()
        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        ngruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        norigini = Main.DataSet_archivio_origine.Tables(0).Columns.Count
    End Sub

    ''' <summary>
    ''' Dir returns an empty string for a path that does not exist, so a remembered name whose file
    ''' is gone leads to the dialog instead of a silent rewrite.
    ''' </summary>
    Sub Salva()
        'Procedura che permette di salvare il file, completo di percorso completo
        If filename <> "" Then
            If Dir(filename) = "" Then
                Main.SaveFileDialog1.ShowDialog()
            Else
                Salvaconnome()
            End If
        Else
            Main.SaveFileDialog1.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' Writes every section in a fixed order that Aprifile reads back. Each line is
    ''' "index*field*field*...*", with a "*" after every field, the last included.
    ''' </summary>
    Sub Salvaconnome()
        'Salva con il percorso già determinato (chiamata da salva o sottomenu)
        Dim saver As System.IO.StreamWriter

        ' Must run first: the loops below take their bounds from the counts it sets.
        carica_valori()

        If filename = "" Then
            filename = Main.SaveFileDialog1.FileName
        End If
        ' Deleting first means AppendText starts a new file, so no old content survives.
        If Dir(filename) <> "" Then
            My.Computer.FileSystem.DeleteFile(filename)
        End If
        saver = System.IO.File.AppendText(filename)

        Main.Text = "COMB 1.0 - " & filename

        saver.WriteLine("--------------------------- COMB v1.00 --------------------------")
        saver.WriteLine("-- Software per la determinazione delle combinazioni di carico --")
        saver.WriteLine("------------------- Dott. Ing. MIBETRA GALNERO -------------------")
        saver.WriteLine("-----------------------------------------------------------------")
        saver.WriteLine("")

        ' One line per load: its index, then the first 24 columns of its row.
        saver.WriteLine("---Carichi:")
        For i = 1 To ncarichi
            saver.Write(i & "*")
            For k = 1 To 24
                saver.Write(Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1)(k - 1) & "*")
            Next
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Carichi")
        saver.WriteLine("")

        ' Written transposed: one line per origin column, holding row 0 and then one value per
        ' load, so each line has ncarichi + 1 values.
        saver.WriteLine("---Origine:")
        For j = 1 To norigini
            saver.Write(j & "*")
            saver.Write(Main.DataSet_archivio_origine.Tables(0).Rows(0)(j - 1) & "*")
            For i = 1 To ncarichi
                saver.Write(Main.DataSet_archivio_origine.Tables(0).Rows(i)(j - 1) & "*")
            Next
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Origine")
        saver.WriteLine("")

        ' Row 0 comes from the flag table and the load rows from table 1, which keeps the values
        ' aggiungi_gruppi separated from the 0/1 flags; reading the file back rebuilds both
        ' tables.
        saver.WriteLine("---Gruppi:")
        For j = 1 To ngruppi
            saver.Write(j & "*")
            saver.Write(Main.DataSet_archivio_gruppi.Tables(0).Rows(0)(j - 1) & "*")
            For i = 1 To ncarichi
                saver.Write(Main.DataSet_archivio_gruppi.Tables(1).Rows(i)(j - 1) & "*")
            Next
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Gruppi")
        saver.WriteLine("")

        ' Line i holds column i from the diagonal down, ncarichi - i + 1 values. The matrix is
        ' symmetric after specchia_vincoli, so this equals row i from the diagonal right, which is
        ' what aggiungi_vincoli fills on load.
        saver.WriteLine("---Vincoli:")
        For i = 1 To ncarichi
            saver.Write(i & "*")
            For j = i To ncarichi
                saver.Write(Main.DataSet_archivio_vincoli.Tables(0).Rows(j - 1)(i - 1) & "*")
            Next
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Vincoli")
        saver.WriteLine("")

        ' Eight fields per analysis row; the row count is read here and not cached.
        saver.WriteLine("---Analisi:")
        For i = 1 To Main.DataSet_archivio_analisi.Tables(0).Rows.Count
            saver.Write(i & "*")
            For j = 1 To 8
                saver.Write(Main.DataSet_archivio_analisi.Tables(0).Rows(i - 1)(j - 1) & "*")
            Next
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Analisi")
        saver.WriteLine("")

        saver.WriteLine("---Dati:")
        ' Nineteen lines, each with a single value taken from column i - 1 of row 0.
        For i = 1 To 19
            saver.Write(i & "*")
            ' Adds an empty row to the dataset when none exists, so Rows(0) is valid; the form
            ' keeps that row after the save.
            If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
                Main.DataSet_archivio_dati.Tables(0).Rows.Add()
            End If
            saver.Write(Main.DataSet_archivio_dati.Tables(0).Rows(0)(i - 1) & "*")
            saver.WriteLine("")
        Next
        saver.WriteLine("---End Dati")
        saver.WriteLine("")

        saver.Close()

    End Sub

    ''' <summary>
    ''' An empty fname reads the file chosen in the open dialog; otherwise fname is read. Sections
    ''' are looked for in the same order Salvaconnome writes them, so each search starts after the
    ''' previous section's end marker.
    ''' </summary>
    Sub Aprifile(ByVal fname)
        'Apre il filename associato e inserisce i dati nel database
        Dim reader As System.IO.StreamReader
        Dim stringa As String

        ' The remembered filename and the window title come from the open dialog, or from fname
        ' when it gives the file to read.
        filename = Main.OpenFileDialog1.FileName

        If fname = "" Then
            reader = System.IO.File.OpenText(filename)
        Else
            filename = fname
            reader = System.IO.File.OpenText(fname)
        End If

        Main.Text = "COMB 1.0 - " & filename

        stringa = ""
        ' Origins, groups and constraints also lose their columns because loading adds one column
        ' per line or per load; loads, analyses and data keep their columns and lose only rows.
        Main.DataSet_archivio_carichi.Tables(0).Rows.Clear()
        Main.DataSet_archivio_origine.Tables(0).Rows.Clear()
        Main.DataSet_archivio_origine.Tables(0).Columns.Clear()
        Main.DataSet_archivio_gruppi.Tables(0).Rows.Clear()
        Main.DataSet_archivio_gruppi.Tables(0).Columns.Clear()
        Main.DataSet_archivio_gruppi.Tables(1).Rows.Clear()
        Main.DataSet_archivio_gruppi.Tables(1).Columns.Clear()
        Main.DataSet_archivio_vincoli.Tables(0).Rows.Clear()
        Main.DataSet_archivio_vincoli.Tables(0).Columns.Clear()
        Main.DataSet_archivio_analisi.Tables(0).Rows.Clear()
        Main.DataSet_archivio_dati.Tables(0).Rows.Clear()

        'Qui va ad azzerare dati e matrici
        'individua la stringa '---Carichi:'
        stringa = reader.ReadLine
        ' Everything before this marker, including the banner lines, is skipped. Under Option
        ' Compare Text the marker match ignores case. At the end of the file ReadLine gives
        ' Nothing, which ends this loop and the ones below, so a missing section is left empty.
        Do Until stringa = "---Carichi:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop
        'percorre la stringa '---Carichi:' fino al limite

        Do Until stringa = "---End Carichi" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Carichi" Then
                If stringa <> "" Then
                    'Qui va ad aggiungere dati e matrici
                    'aggiunge una riga in carichi e origine
                    aggiorna_matrici()
                    aggiungi_carico(stringa)
                End If
            End If
        Loop


        'individua la stringa '---Origine:'
        stringa = reader.ReadLine
        Do Until stringa = "---Origine:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop

        ' Depends on the loads section already being read: aggiungi_origini fills ncarichi + 1
        ' rows, which only exist after aggiorna_matrici ran for each load.
        Do Until stringa = "---End Origine" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Origine" Then
                If stringa <> "" Then
                    'aggiunge una colonna in origine
                    Main.DataSet_archivio_origine.Tables(0).Columns.Add()
                    'popola la colonna
                    aggiungi_origini(stringa)
                End If
            End If
        Loop

        'individua la stringa '---Gruppi:'
        stringa = reader.ReadLine
        Do Until stringa = "---Gruppi:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop

        ' A column is added to both group tables because aggiungi_gruppi writes the flag into one
        ' and the value into the other.
        Do Until stringa = "---End Gruppi" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Gruppi" Then
                If stringa <> "" Then
                    'aggiunge una colonna in gruppi e in gruppi
                    Main.DataSet_archivio_gruppi.Tables(0).Columns.Add()
                    Main.DataSet_archivio_gruppi.Tables(1).Columns.Add()
                    'popola la colonna
                    aggiungi_gruppi(stringa)

                End If
            End If
        Loop


        'individua la stringa '---Vincoli:'
        stringa = reader.ReadLine
        Do Until stringa = "---Vincoli:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop

        ' The row is added before the call because aggiungi_vincoli takes the row count as the
        ' number of the row it fills.
        Do Until stringa = "---End Vincoli" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Vincoli" Then
                If stringa <> "" Then
                    Main.DataSet_archivio_vincoli.Tables(0).Rows.Add()
                    aggiungi_vincoli(stringa)
                    'aggiunge una riga e popola i vincoli
                End If
            End If
        Loop

        'individua la stringa '---Analisi:'
        stringa = reader.ReadLine
        Do Until stringa = "---Analisi:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop

        ' Each analysis line gets a new row that aggiungi_analisi then fills.
        Do Until stringa = "---End Analisi" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Analisi" Then
                If stringa <> "" Then
                    Main.DataSet_archivio_analisi.Tables(0).Rows.Add()
                    aggiungi_analisi(stringa)
                    'aggiunge una riga e popola l'analisi
                End If
            End If
        Loop

        'individua la stringa '---Dati:'
        stringa = reader.ReadLine
        Do Until stringa = "---Dati:" Or stringa Is Nothing
            stringa = reader.ReadLine
        Loop

        ' No row is added here; aggiungi_dati writes every line into the single row 0.
        Do Until stringa = "---End Dati" Or stringa Is Nothing
            stringa = reader.ReadLine
            If stringa <> "---End Dati" Then
                If stringa <> "" Then
                    aggiungi_dati(stringa)
                End If
            End If
        Loop

        ' Only the upper triangle is read from the file, so mirroring must follow the whole
        ' constraints section.
        specchia_vincoli()
        Module_Applicazioni.aggiorna_tabelle()
        Module_COMB.Numero_combinazioni()
        reader.Close()

    End Sub

    ''' <summary>
    ''' The first load also adds a row 0 to origins and to both group tables, so with n loads those
    ''' tables have n + 1 rows while loads have n and constraints gain n columns.
    ''' </summary>
    Sub aggiorna_matrici()
        'Funzione che aggiunge una riga al dataset dei carichi, dell'origine e dei gruppi. Aggiunge una colonna al dataset dei vincoli
        If Main.DataSet_archivio_origine.Tables(0).Rows.Count = 0 Then
            Main.DataSet_archivio_origine.Tables(0).Rows.Add()
        End If
        If Main.DataSet_archivio_gruppi.Tables(0).Rows.Count = 0 Then
            Main.DataSet_archivio_gruppi.Tables(0).Rows.Add()
            Main.DataSet_archivio_gruppi.Tables(1).Rows.Add()
        End If
        Main.DataSet_archivio_carichi.Tables(0).Rows.Add()
        Main.DataSet_archivio_origine.Tables(0).Rows.Add()
        Main.DataSet_archivio_gruppi.Tables(0).Rows.Add()
        Main.DataSet_archivio_gruppi.Tables(1).Rows.Add()
        Main.DataSet_archivio_vincoli.Tables(0).Columns.Add()
    End Sub

    ''' <summary>
    ''' For every i ≤ j, copies cell (i, j) to (j, i); e.g. with 3 loads, (1,3) is copied to (3,1).
    ''' With one load or none nothing is done.
    ''' </summary>
    Sub specchia_vincoli()
        'Funzione che specchia il triangolo superiore dei vincoli nella parte inferiore
        Dim k As Integer

        k = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        If k > 1 Then
            For i = 1 To k
                For j = i To k
                    Main.DataSet_archivio_vincoli.Tables(0).Rows(j - 1)(i - 1) = Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1)(j - 1)
                Next
            Next
        End If

    End Sub

    ''' <summary>
    ''' Writes into the last row of the loads table, which the caller has just added.
    ''' </summary>
    Sub aggiungi_carico(ByVal stringa)
        'Aggiunge un carico prelevando i dati dalla stringa. Aggiunge i carichi nella coda del Dataset (= top della tabella).
        Dim maxdati As Integer
        Dim j As Integer
        Dim k As Integer
        Dim letto As String
        Dim campo As String
        Dim dati(1000)

        campo = ""
        j = 0
        letto = ""

        maxdati = Len(stringa)

        ' Splits on "*": each completed field goes to dati in order, dati(0) being the line's
        ' index. Text after the last "*" is dropped.
        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        k = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        ' Fields 1 to 24 go to columns 0 to 23; the index in dati(0) is skipped.
        For i = 1 To 24
            Main.DataSet_archivio_carichi.Tables(0).Rows(k - 1)(i - 1) = dati(i - 1 + 1)
        Next

    End Sub

    ''' <summary>
    ''' Fills the newest origin column with the values of one line, one per row.
    ''' </summary>
    Sub aggiungi_origini(ByVal stringa)
        'Aggiungi i valori di origine crescenti al Dataset
        Dim maxdati As Integer
        Dim j As Integer
        Dim k As Integer
        Dim p As Integer
        Dim letto As String
        Dim dati(100)
        Dim campo As String

        campo = ""
        j = 0
        letto = ""

        maxdati = Len(stringa)

        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        k = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        p = Main.DataSet_archivio_origine.Tables(0).Columns.Count

        ' Rows 0 to k get dati(1) to dati(k + 1); with 2 loads, "3*a*b*c*" puts a, b and c into
        ' rows 0, 1 and 2 of the last column.
        For i = 1 To k + 1
            Main.DataSet_archivio_origine.Tables(0).Rows(i - 1)(p - 1) = dati(i - 1 + 1)
        Next

    End Sub

    ''' <summary>
    ''' Fills the newest column of both group tables from one line of the groups section.
    ''' </summary>
    Sub aggiungi_gruppi(ByVal stringa)
        'Inserisce gli elementi contenuti in stringa e contenenti i flag a gruppi e a gruppi modificati
        Dim maxdati As Integer
        Dim j As Integer
        Dim k As Integer
        Dim p As Integer
        Dim letto As String
        Dim campo As String
        Dim dati(100)

        campo = ""
        j = 0
        letto = ""

        maxdati = Len(stringa)

        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        k = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        p = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count

        For i = 1 To k + 1
            Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1)(p - 1) = dati(i - 1 + 1)
        Next
        ' Row 0 stays as read. For each load row, a value of 0 is stored as 0 in both tables; any
        ' other value moves to table 1 and the flag table gets 1. E.g. a value of 3 leaves 1 in
        ' table 0 and 3 in table 1.
        For i = 2 To k + 1
            If Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1)(p - 1) = 0 Then
                Main.DataSet_archivio_gruppi.Tables(1).Rows(i - 1)(p - 1) = 0
            Else
                Main.DataSet_archivio_gruppi.Tables(1).Rows(i - 1)(p - 1) = Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1)(p - 1)
                Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1)(p - 1) = 1
            End If
        Next
    End Sub

    ''' <summary>
    ''' Fills the newest constraint row from its diagonal to the last column.
    ''' </summary>
    Sub aggiungi_vincoli(ByVal stringa)
        'Aggiunge una riga piena di vincoli alla matrice dei vincoli
        Dim maxdati As Integer
        Dim j As Integer
        Dim letto As String
        Dim campo As String
        Dim dati(100)

        Dim k As Integer, p As Integer

        campo = ""
        j = 0
        letto = ""
        maxdati = Len(stringa)

        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        k = Main.DataSet_archivio_vincoli.Tables(0).Rows.Count
        p = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        ' Row k gets columns k - 1 to p - 1; with 3 loads, the second line "2*a*b*" puts a in
        ' column 1 and b in column 2 of row 1.
        For i = 1 To p - k + 1
            If dati(i - 1 + 1) = "" Then
                Main.DataSet_archivio_vincoli.Tables(0).Rows(k - 1)(i - 1 + k - 1) = ""
            Else
                Main.DataSet_archivio_vincoli.Tables(0).Rows(k - 1)(i - 1 + k - 1) = dati(i - 1 + 1)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the newest analysis row with eight values.
    ''' </summary>
    Sub aggiungi_analisi(ByVal stringa)
        'Aggiunge a analisi una riga di flag di attivazione
        Dim maxdati As Integer
        Dim j As Integer
        Dim letto As String
        Dim campo As String
        Dim dati(100)

        Dim k As Integer


        campo = ""
        j = 0
        letto = ""
        maxdati = Len(stringa)

        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        k = Main.DataSet_archivio_analisi.Tables(0).Rows.Count

        For i = 1 To 8
            Main.DataSet_archivio_analisi.Tables(0).Rows(k - 1)(i - 1) = dati(i - 1 + 1)
        Next

    End Sub

    ''' <summary>
    ''' Sets a single cell of row 0, adding that row first when the table is empty.
    ''' </summary>
    Sub aggiungi_dati(ByVal stringa)
        'Aggiunge i dati 'n*dati*'

        Dim maxdati As Integer
        Dim j As Integer
        Dim letto As String
        Dim campo As String
        Dim dati(1000)

        Dim k As Integer


        campo = ""
        j = 0
        letto = ""
        maxdati = Len(stringa)

        For i = 1 To maxdati
            letto = stringa(i - 1)
            If letto = "*" Then
                dati(j) = campo
                j = j + 1
                campo = ""
            Else
                campo = campo & letto
            End If
        Next

        If Main.DataSet_archivio_dati.Tables(0).Rows.Count = 0 Then
            Main.DataSet_archivio_dati.Tables(0).Rows.Add()
        End If

        ' The line's own index picks the column, so "5*x*" stores x in column 4; the index text is
        ' converted to an integer here.
        k = dati(0)
        Main.DataSet_archivio_dati.Tables(0).Rows(0)(k - 1) = dati(1)

    End Sub

    ''' <summary>
    ''' Turns each "$vbCrLf$" marker into a line break and keeps all other characters. E.g.
    ''' "ab$vbCrLf$cd" (12 characters) keeps a and b, meets the marker at 3, jumps to 10, and the
    ''' tail adds c and d: "ab", a line break, "cd".
    ''' </summary>
    Function testo_multilinea(ByVal stringa)
        'Trasforma un testo inserito a codice in testo multilinea
        Dim maxdati As Integer
        Dim minore_sette As Integer
        Dim fine_marcatore As Integer
        Dim j As Integer
        Dim letto As String
        Dim testo As String

        testo = ""
        letto = ""
        maxdati = Len(stringa)
        ' Only the first Len - 7 characters are scanned for the 8-character "$vbCrLf$" marker. The
        ' last 7 characters, less those of a marker that reaches into them, are then appended
        ' unchanged, so a string of 7 characters or fewer is returned as it is, and an empty string
        ' gives an empty result. A "$" that starts no marker is kept.
        minore_sette = maxdati - 7

        ' An 8-character marker must start no later than Len - 7, so every complete marker starts
        ' inside this scan.
        For i = 1 To minore_sette
            letto = stringa(i - 1)
            If Mid(stringa, i, 8) = "$vbCrLf$" Then
                If stringa(i - 1 + 1) = "v" Then
                    If stringa(i - 1 + 2) = "b" Then
                        If stringa(i - 1 + 3) = "C" Then
                            If stringa(i - 1 + 4) = "r" Then
                                If stringa(i - 1 + 5) = "L" Then
                                    If stringa(i - 1 + 6) = "f" Then
                                        If stringa(i - 1 + 7) = "$" Then
                                            testo = testo & vbCrLf
                                            ' Changing the For counter skips the marker's last
                                            ' seven characters; fine_marcatore records where the
                                            ' marker ends so the tail does not repeat them.
                                            i = i + 7
                                            fine_marcatore = i
                                        End If
                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            Else
                testo = testo & letto
            End If
        Next

        If maxdati > 6 Then
            j = 6
        Else
            j = maxdati - 1
        End If

        ' Starts at the last seven characters, or after a marker that ends inside them;
        ' fine_marcatore is 0 when no marker was found.
        For i = Math.Max(maxdati - j, fine_marcatore + 1) To maxdati
            letto = stringa(i - 1)
            testo = testo & letto
        Next


        testo_multilinea = testo

    End Function
    ''' <summary>
    ''' Nothing changes if the user cancels, and the result is False. On OK the filename and title
    ''' are reset, the listed tables and totals boxes are cleared, and the tables are refreshed
    ''' through aggiorna_tabelle.
    ''' </summary>
    Function Lavoro_Nuovo() As Boolean
        'Pulisce la tabella e la porta in default; restituisce True se il lavoro è stato azzerato
        Lavoro_Nuovo = False
        If MsgBox("Tutto il lavoro non salvato andrà perso. Continuare?", MsgBoxStyle.OkCancel, "Attenzione!") = MsgBoxResult.Ok Then
            clear_filename()
            Main.DataSet_archivio_gruppi.Tables(0).Rows.Clear()
            Main.DataSet_archivio_gruppi.Tables(0).Columns.Clear()
            Main.DataSet_archivio_origine.Tables(0).Rows.Clear()
            Main.DataSet_archivio_origine.Tables(0).Columns.Clear()
            Main.DataSet_archivio_vincoli.Tables(0).Rows.Clear()
            Main.DataSet_archivio_vincoli.Tables(0).Columns.Clear()
            Main.DataSet_archivio_analisi.Tables(0).Rows.Clear()
            Main.DataSet_archivio_carichi.Tables(0).Rows.Clear()

            Main.TextBox_EQU.Text = ""
            Main.TextBox_STR.Text = ""
            Main.TextBox_GEO.Text = ""
            Main.TextBox_QP.Text = ""
            Main.TextBox_FR.Text = ""
            Main.TextBox_CAR.Text = ""
            Main.TextBox_SIS.Text = ""
            Main.TextBox_ECC.Text = ""
            Main.TextBox_TOT.Text = ""

            filename = ""
            Main.Text = "COMB 1.0"
            Module_Applicazioni.aggiorna_tabelle()
            Lavoro_Nuovo = True

        End If
    End Function


End Module
