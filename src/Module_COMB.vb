Option Compare Text

''' <summary>
''' Calcolo delle combinazioni di carico (NTC 2008) a partire dagli archivi della finestra
''' principale. Gli stati limite seguono l'ordine delle schede di Dialog_Combinazioni e delle colonne
''' dell'archivio analisi: 0 EQU, 1 STR, 2 GEO, 3 QP, 4 FR, 5 CAR, 6 SIS, 7 ECC.
''' </summary>
Module Module_COMB

    Dim nomi_stati() As String = {"EQU", "STR", "GEO", "QP", "FR", "CAR", "SIS", "ECC"}

    ''' <summary>
    ''' Una combinazione: per ogni carico del progetto il fattore, l'indice (1 sfavorevole,
    ''' principale o positivo; 0 favorevole o assente; -1 segno invertito) e il simbolo del fattore.
    ''' </summary>
    Private Class combinazione
        Public gruppo As String
        Public principale As String
        Public fattori() As Double
        Public indici() As Integer
        Public simboli() As String
        Public valori() As Double
    End Class

    ''' <summary>
    ''' Una alternativa di un carico in una combinazione: fattore, indice e simbolo.
    ''' </summary>
    Private Structure alternativa
        Dim fattore As Double
        Dim indice As Integer
        Dim simbolo As String
        Sub New(ByVal f As Double, ByVal i As Integer, ByVal s As String)
            fattore = f
            indice = i
            simbolo = s
        End Sub
    End Structure

#Region "Vettori dei carichi"

    ''' <summary>
    ''' Tipologia di ogni carico (colonna 23): 0 permanente, 1 variabile, 2/3/4 sisma x/y/z,
    ''' 5 eccezionale.
    ''' </summary>
    Public Function Vettore_tipologia_carico() As Integer()
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim vettore(ncarichi) As Integer
        For i = 1 To ncarichi
            vettore(i - 1) = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(23)
        Next
        Vettore_tipologia_carico = vettore
    End Function

    ''' <summary>
    ''' Appartenenza dei carichi alle origini: riga = carico, colonna = origine, 1 se il carico vi
    ''' appartiene.
    ''' </summary>
    Public Function Vettore_origini() As Integer(,)
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim norigini As Integer = Main.DataSet_archivio_origine.Tables(0).Columns.Count
        Dim matrice(ncarichi, norigini) As Integer
        For i = 1 To ncarichi
            For j = 1 To norigini
                ' La riga 0 dell'archivio contiene i nomi delle origini.
                If Main.DataSet_archivio_origine.Tables(0).Rows(i).Item(j - 1) = 1 Then matrice(i - 1, j - 1) = 1
            Next
        Next
        Vettore_origini = matrice
    End Function

    ''' <summary>
    ''' Parametri interi di ogni carico, colonne 14..23 dell'archivio: 0..5 uso di γmin/γmax in EQU,
    ''' STR, GEO; 6 può essere principale; 7 può essere secondario; 8 codice SLE (1 "1", 2 "0/1",
    ''' 3 "-1/1"); 9 tipologia.
    ''' </summary>
    Public Function Parametri_carichi_standard() As Integer(,)
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim matrice(ncarichi, 10) As Integer
        For i = 1 To ncarichi
            For k = 1 To 8
                If CBool(Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(13 + k)) Then matrice(i - 1, k - 1) = 1
            Next
            matrice(i - 1, 8) = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(22)
            matrice(i - 1, 9) = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(23)
        Next
        Parametri_carichi_standard = matrice
    End Function

#End Region

#Region "Calcolo"

    ''' <summary>
    ''' Alternative di un coefficiente SLE secondo il codice SLE del carico: "1" dà 1, "0/1" dà 0 o 1,
    ''' "-1/1" dà -1 o 1. Un carico principale è sempre presente, quindi perde l'alternativa 0.
    ''' </summary>
    Private Function alternative_SLE(ByVal psi As Double, ByVal simbolo As String, ByVal codice As Integer, ByVal principale As Boolean) As List(Of alternativa)
        Dim lista As New List(Of alternativa)
        If codice = 3 Then lista.Add(New alternativa(-psi, -1, "-" & simbolo))
        If codice = 2 And Not principale Then lista.Add(New alternativa(0, 0, "0"))
        lista.Add(New alternativa(psi, 1, simbolo))
        alternative_SLE = lista
    End Function

    ''' <summary>
    ''' Alternative di un carico del gruppo nello stato limite dato, noti i carichi principali della
    ''' combinazione (per il sisma e l'eccezionale: il carico che guida).
    ''' </summary>
    Private Function alternative_carico(ByVal stato As Integer, ByVal i As Integer, ByVal principali As List(Of Integer),
                                        ByVal parametri(,) As Integer) As List(Of alternativa)
        Dim riga As DataRow = Main.DataSet_archivio_carichi.Tables(0).Rows(i)
        Dim lista As New List(Of alternativa)
        Dim tipo As Integer = parametri(i, 9)
        Dim principale As Boolean = principali.Contains(i)
        Dim secondario As Boolean = parametri(i, 7) = 1
        Dim gmin, gmax As Double
        If stato <= 2 Then
            gmin = CDbl(riga.Item(4 + 2 * stato))
            gmax = CDbl(riga.Item(5 + 2 * stato))
        End If

        If tipo = 0 Then
            'permanente: γmin e/o γmax negli SLU, 1 negli altri stati
            If stato > 2 Then
                lista.Add(New alternativa(1, 1, "1"))
            Else
                If parametri(i, 2 * stato) = 1 Then lista.Add(New alternativa(gmin, 0, "γmin"))
                If parametri(i, 2 * stato + 1) = 1 Then lista.Add(New alternativa(gmax, 1, "γmax"))
            End If

        ElseIf tipo = 1 Then
            'variabile
            If stato <= 2 Then
                If principale Then
                    lista.Add(New alternativa(gmax, 1, "γmax"))
                Else
                    If secondario And parametri(i, 2 * stato + 1) = 1 Then lista.Add(New alternativa(gmax * CDbl(riga.Item(10)), 1, "γmax·ψ0"))
                    If parametri(i, 2 * stato) = 1 Then lista.Add(New alternativa(gmin, 0, "γmin"))
                End If
            ElseIf stato = 6 Then
                lista.Add(New alternativa(CDbl(riga.Item(13)), 1, "ψ2,sis"))
            ElseIf stato = 7 Then
                lista.Add(New alternativa(CDbl(riga.Item(12)), 1, "ψ2"))
            ElseIf principale Then
                'SLE: il principale con 1 (CAR) o ψ1 (FR)
                If stato = 5 Then lista = alternative_SLE(1, "1", parametri(i, 8), True)
                If stato = 4 Then lista = alternative_SLE(CDbl(riga.Item(11)), "ψ1", parametri(i, 8), True)
            ElseIf secondario Then
                'SLE: gli accompagnatori con ψ0 (CAR) o ψ2 (FR, QP)
                If stato = 5 Then lista = alternative_SLE(CDbl(riga.Item(10)), "ψ0", parametri(i, 8), False)
                If stato <= 4 Then lista = alternative_SLE(CDbl(riga.Item(12)), "ψ2", parametri(i, 8), False)
            End If

        ElseIf tipo <= 4 Then
            'sisma: solo nella combinazione sismica, con i fattori EQU
            If stato = 6 And (principale Or secondario) Then
                Dim scala As Double = 1
                Dim prefisso As String = ""
                If Not principale Then
                    scala = 0.3
                    prefisso = "0.3·"
                End If
                If parametri(i, 0) = 1 Then lista.Add(New alternativa(scala * CDbl(riga.Item(4)), Math.Sign(CDbl(riga.Item(4))), prefisso & "γmin"))
                If parametri(i, 1) = 1 Then lista.Add(New alternativa(scala * CDbl(riga.Item(5)), Math.Sign(CDbl(riga.Item(5))), prefisso & "γmax"))
            End If

        Else
            'eccezionale: solo nella combinazione eccezionale, uno alla volta
            If stato = 7 And principale Then lista.Add(New alternativa(CDbl(riga.Item(5)), 1, "γmax"))
        End If

        If lista.Count = 0 Then lista.Add(New alternativa(0, 0, "0"))
        alternative_carico = lista
    End Function

    ''' <summary>
    ''' Le scelte del carico principale di uno stato limite in un gruppo: per le variabili ogni
    ''' origine con almeno un carico che può essere principale (tutti i suoi carichi variabili
    ''' insieme) e ogni carico che può essere principale senza origine; per SIS ogni sisma, per ECC
    ''' ogni eccezionale. Il nome è quello dell'origine o del carico, "-" se non c'è principale.
    ''' </summary>
    Private Function scelte_principali(ByVal stato As Integer, ByVal carichi As List(Of Integer), ByVal parametri(,) As Integer,
                                       ByVal origini(,) As Integer, ByRef nomi As List(Of String)) As List(Of List(Of Integer))
        Dim scelte As New List(Of List(Of Integer))
        nomi = New List(Of String)
        Dim norigini As Integer = Main.DataSet_archivio_origine.Tables(0).Columns.Count

        If stato = 6 Or stato = 7 Then
            For Each i In carichi
                If (stato = 6 And parametri(i, 9) >= 2 And parametri(i, 9) <= 4 And parametri(i, 6) = 1) Or (stato = 7 And parametri(i, 9) = 5) Then
                    scelte.Add(New List(Of Integer) From {i})
                    nomi.Add(Main.DataSet_archivio_carichi.Tables(0).Rows(i).Item(0))
                End If
            Next
            scelte_principali = scelte
            Exit Function
        End If

        If stato <> 3 Then
            For j = 1 To norigini
                Dim insieme As New List(Of Integer)
                Dim guida As Boolean = False
                For Each i In carichi
                    If parametri(i, 9) = 1 And origini(i, j - 1) = 1 Then
                        insieme.Add(i)
                        If parametri(i, 6) = 1 Then guida = True
                    End If
                Next
                If guida Then
                    scelte.Add(insieme)
                    nomi.Add(Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(j - 1))
                End If
            Next
            For Each i In carichi
                Dim in_origine As Boolean = False
                For j = 1 To norigini
                    If origini(i, j - 1) = 1 Then in_origine = True
                Next
                If parametri(i, 9) = 1 And parametri(i, 6) = 1 And Not in_origine Then
                    scelte.Add(New List(Of Integer) From {i})
                    nomi.Add(Main.DataSet_archivio_carichi.Tables(0).Rows(i).Item(0))
                End If
            Next
        End If

        If scelte.Count = 0 Then
            scelte.Add(New List(Of Integer))
            nomi.Add("-")
        End If
        scelte_principali = scelte
    End Function

    ''' <summary>
    ''' Vero se la combinazione rispetta i vincoli tra i carichi del gruppo: concordi (1) presenti o
    ''' assenti insieme e, se presenti, con lo stesso segno; discordi (-1) mai insieme con lo stesso
    ''' segno.
    ''' </summary>
    Private Function rispetta_vincoli(ByVal fattori() As Double, ByVal carichi As List(Of Integer)) As Boolean
        rispetta_vincoli = True
        For Each a In carichi
            For Each b In carichi
                If b > a Then
                    Dim vincolo As Object = Main.DataSet_archivio_vincoli.Tables(0).Rows(a).Item(b)
                    If Not IsDBNull(vincolo) AndAlso vincolo <> "" Then
                        Dim presente_a As Boolean = fattori(a) <> 0
                        Dim presente_b As Boolean = fattori(b) <> 0
                        Dim stesso_segno As Boolean = Math.Sign(fattori(a)) = Math.Sign(fattori(b))
                        If vincolo = 1 And (presente_a <> presente_b Or (presente_a And Not stesso_segno)) Then Return False
                        If vincolo = -1 And presente_a And presente_b And stesso_segno Then Return False
                    End If
                End If
            Next
        Next
    End Function

    ''' <summary>
    ''' Tutte le combinazioni di uno stato limite, gruppo per gruppo nei gruppi in cui l'analisi è
    ''' attiva. Una combinazione con gli stessi valori di una precedente dello stesso gruppo è tenuta
    ''' una volta sola.
    ''' </summary>
    Private Function calcola_combinazioni(ByVal stato As Integer) As List(Of combinazione)
        Dim risultato As New List(Of combinazione)
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        Dim ngruppi As Integer = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        Dim parametri(,) As Integer = Parametri_carichi_standard()
        Dim origini(,) As Integer = Vettore_origini()

        For g = 1 To ngruppi
            If Main.DataSet_archivio_analisi.Tables(0).Rows(g - 1).Item(stato) <> 1 Then Continue For

            Dim carichi As New List(Of Integer)
            Dim coefficienti(ncarichi) As Double
            For i = 1 To ncarichi
                If Main.DataSet_archivio_gruppi.Tables(0).Rows(i).Item(g - 1) = 1 Then
                    carichi.Add(i - 1)
                    coefficienti(i - 1) = CDbl(Main.DataSet_archivio_gruppi.Tables(1).Rows(i).Item(g - 1))
                End If
            Next

            Dim nomi As List(Of String) = Nothing
            Dim scelte = scelte_principali(stato, carichi, parametri, origini, nomi)
            Dim gia_presenti As New HashSet(Of String)

            For s = 0 To scelte.Count - 1
                'prodotto cartesiano delle alternative dei carichi del gruppo
                Dim alternative As New List(Of List(Of alternativa))
                For Each i In carichi
                    alternative.Add(alternative_carico(stato, i, scelte(s), parametri))
                Next
                Dim posizione(carichi.Count) As Integer
                Do
                    Dim combinata As New combinazione
                    combinata.gruppo = Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(g - 1)
                    combinata.principale = nomi(s)
                    ReDim combinata.fattori(ncarichi - 1)
                    ReDim combinata.indici(ncarichi - 1)
                    ReDim combinata.simboli(ncarichi - 1)
                    ReDim combinata.valori(ncarichi - 1)
                    For i = 0 To ncarichi - 1
                        combinata.simboli(i) = "0"
                    Next
                    For k = 0 To carichi.Count - 1
                        Dim alt As alternativa = alternative(k)(posizione(k))
                        combinata.fattori(carichi(k)) = alt.fattore
                        combinata.indici(carichi(k)) = alt.indice
                        combinata.simboli(carichi(k)) = alt.simbolo
                        combinata.valori(carichi(k)) = Math.Round(alt.fattore * coefficienti(carichi(k)), 6) + 0.0
                    Next
                    If rispetta_vincoli(combinata.fattori, carichi) AndAlso gia_presenti.Add(String.Join(";", combinata.valori)) Then
                        risultato.Add(combinata)
                    End If

                    'alternativa successiva
                    Dim k2 As Integer = 0
                    Do While k2 < carichi.Count
                        posizione(k2) += 1
                        If posizione(k2) < alternative(k2).Count Then Exit Do
                        posizione(k2) = 0
                        k2 += 1
                    Loop
                    If k2 >= carichi.Count Then Exit Do
                Loop
            Next s
        Next g

        calcola_combinazioni = risultato
    End Function

#End Region

#Region "Tabelle e conteggi"

    ''' <summary>
    ''' Scrive il numero di combinazioni di ogni stato limite nella finestra principale.
    ''' </summary>
    Public Sub Numero_combinazioni()
        Dim caselle() As TextBox = {Main.TextBox_EQU, Main.TextBox_STR, Main.TextBox_GEO, Main.TextBox_QP, Main.TextBox_FR,
                                    Main.TextBox_CAR, Main.TextBox_SIS, Main.TextBox_ECC}
        Dim totale As Integer = 0
        For stato = 0 To 7
            Dim n As Integer = calcola_combinazioni(stato).Count
            caselle(stato).Text = n
            totale += n
        Next
        Main.TextBox_TOT.Text = totale
    End Sub

    ''' <summary>
    ''' Riempie le otto tabelle di Dialog_Combinazioni: tipo 0 indici, 1 simboli, 2 valori. Il tipo
    ''' è anche quello che la stampa della tabella riporta nel titolo.
    ''' </summary>
    Private Sub riempi_tabelle(ByVal tipo As Integer)
        Dim griglie() As DataGridView = {Dialog_Combinazioni.DataGridView_COMB_EQU, Dialog_Combinazioni.DataGridView_COMB_STR,
                                         Dialog_Combinazioni.DataGridView_COMB_GEO, Dialog_Combinazioni.DataGridView_COMB_QP,
                                         Dialog_Combinazioni.DataGridView_COMB_FR, Dialog_Combinazioni.DataGridView_COMB_CAR,
                                         Dialog_Combinazioni.DataGridView_COMB_SIS, Dialog_Combinazioni.DataGridView_COMB_ECC}
        Dim ncarichi As Integer = Main.DataSet_archivio_carichi.Tables(0).Rows.Count

        For stato = 0 To 7
            Dim griglia As DataGridView = griglie(stato)
            griglia.Rows.Clear()
            griglia.Columns.Clear()
            griglia.Columns.Add("Combinazione", "COMBINAZIONE")
            griglia.Columns.Add("Gruppo", "GRUPPO")
            griglia.Columns.Add("Principale", "ORIGINE/CARICO PRINCIPALE")
            For i = 1 To ncarichi
                griglia.Columns.Add("Carico" & i, Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0))
            Next

            Dim n As Integer = 0
            For Each combinata In calcola_combinazioni(stato)
                n += 1
                Dim riga(ncarichi + 2) As Object
                riga(0) = nomi_stati(stato) & " " & n
                riga(1) = combinata.gruppo
                riga(2) = combinata.principale
                For i = 1 To ncarichi
                    If tipo = 0 Then
                        riga(2 + i) = combinata.indici(i - 1)
                    ElseIf tipo = 1 Then
                        riga(2 + i) = combinata.simboli(i - 1)
                    Else
                        riga(2 + i) = combinata.valori(i - 1)
                    End If
                Next
                griglia.Rows.Add(riga)
            Next
        Next
        imposta_tipo_combinazioni(tipo)
    End Sub

    Public Sub Tabella_base_combinazione()
        riempi_tabelle(0)
    End Sub

    Public Sub Tabella_simboli_combinazione()
        riempi_tabelle(1)
    End Sub

    Public Sub Tabella_valori_combinazione()
        riempi_tabelle(2)
    End Sub

#End Region

End Module
