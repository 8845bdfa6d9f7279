' Lets the user define a new load or edit an existing one. Choosing a structure type and an action
' type fills the coefficient boxes and the combination check boxes from built-in tables.
' Confirming validates the inputs and writes the load into the DataSets and grid held by Main. A
' new load is prepared with new_load (and clear_def_Load); an edit is prepared with load_load
' followed by CaricaLoad for the same number. The fields modifica, ncarico, tipo_carico, nome and
' nomecaricato carry that mode between calls. On confirm the path is Verifica_valori_carico, then
' Add_carico (which runs altre_matrici before filling its row), then
' Module_COMB.Numero_combinazioni.
Option Compare Text
''' <summary>
''' Option Compare Text above makes every = and &lt;&gt; between strings in this class
''' case-insensitive, so the duplicate-name checks treat "Carico1" and "CARICO1" as the same name.
''' </summary>
Public Class def_Load
    ''' <summary>
    ''' modifica is 0 while adding and 1 while editing. ncarico is the 1-based number of the load
    ''' being written, so its row in DataSet_archivio_carichi table 0 is ncarico - 1. tipo_carico is
    ''' the type code taken from column 9 of the coefficient tables and stored in column 23.
    ''' </summary>
    Dim modifica, ncarico, tipo_carico As Integer
    ''' <summary>
    ''' nome is the name shown when CaricaLoad opened the load and is used by the duplicate check.
    ''' nomecaricato is the stored name captured by load_load; Add_carico compares it to decide
    ''' whether aggiorna_tabelle runs.
    ''' </summary>
    Dim nome, nomecaricato As String
    Dim check(3) As Integer

    'definisce i valori contenuti nell'array check per la verifica di inserimento
    '[1]: correttezza dei coefficienti
    '[2]: numero combinazioni
    '[3]: nome_carichi già assegnato

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' A result of 0 means at least one check failed. Every failing check has already shown its
        ' own message, and the form stays open so the user can correct the input.
        If Verifica_valori_carico() = 0 Then
            Exit Sub
        End If

        ' Add_carico relies on ncarico and modifica as prepared by new_load or load_load, so one
        ' of those must have run since the form was last used.
        Add_carico()
        ' Runs only after validation passed and Add_carico has written the row.
        Module_COMB.Numero_combinazioni()

        Me.Close()

    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' Cancelling resets the controls and puts modifica back to add mode, so the next opening
        ' does not inherit this edit; nothing is written to Main.
        clear_def_Load()
        Me.Close()
    End Sub
    ''' <summary>
    ''' The eight min/max and principal/secondary boxes share one handler body. Controllo_min_max
    ''' recomputes every Enabled state from the current Checked states, so it does not matter which
    ''' box changed.
    ''' </summary>
    Private Sub CheckBox_EQU_min_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_EQU_min.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_EQU_max_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_EQU_max.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_STR_min_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_STR_min.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_STR_max_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_STR_max.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_GEO_min_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_GEO_min.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_GEO_max_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_GEO_max.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_princ_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_princ.CheckedChanged
        Controllo_min_max()
    End Sub

    Private Sub CheckBox_sec_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_sec.CheckedChanged
        Controllo_min_max()
    End Sub

    ''' <summary>
    ''' The three SLE boxes pass their own position, 1, 2 or 3. This is the same code that
    ''' Add_carico stores in column 22 for the checked box.
    ''' </summary>
    Private Sub CheckBox_accidentale_SLE_1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_accidentale_SLE_1.CheckedChanged
        Controllo_combinazioni(1)
    End Sub

    Private Sub CheckBox_accidentale_SLE_01_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_accidentale_SLE_01.CheckedChanged
        Controllo_combinazioni(2)
    End Sub

    Private Sub CheckBox_accidentale_SLE_11_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_accidentale_SLE_11.CheckedChanged
        Controllo_combinazioni(3)
    End Sub

    ''' <summary>
    ''' Returns 1 when every check passes and 0 otherwise. The result starts at 1 and each failure
    ''' multiplies it by 0, so later checks still run and the user sees one message per problem. As
    ''' a side effect it writes "0" into blank coefficient boxes, which is why it must run before
    ''' Add_carico reads them. No return type is declared, so the result is an Object that callers
    ''' compare with 0.
    ''' </summary>
    Public Function Verifica_valori_carico()
        Dim name_l As String
        Dim EQU0, EQU1, GEO0, GEO1, PSI0, PSI1, PSI2 As Object
        Dim STR1, STR0 As Object
        Dim n As String
        Dim ncarichi As Integer

        ' Blank boxes become "0" in the control itself, so Add_carico later stores 0 rather than an
        ' empty string.
        If TextBox_EQU0.Text = "" Then
            TextBox_EQU0.Text = 0
        End If
        If TextBox_EQU1.Text = "" Then
            TextBox_EQU1.Text = 0
        End If
        If TextBox_STR0.Text = "" Then
            TextBox_STR0.Text = 0
        End If
        If TextBox_STR1.Text = "" Then
            TextBox_STR1.Text = 0
        End If
        If TextBox_GEO0.Text = "" Then
            TextBox_GEO0.Text = 0
        End If
        If TextBox_GEO1.Text = "" Then
            TextBox_GEO1.Text = 0
        End If
        If TextBox_PSI0.Text = "" Then
            TextBox_PSI0.Text = 0
        End If
        If TextBox_PSI1.Text = "" Then
            TextBox_PSI1.Text = 0
        End If
        If TextBox_PSI2.Text = "" Then
            TextBox_PSI2.Text = 0
        End If

        ' The values are read after the blank-to-zero step, so an empty box passes IsNumeric as
        ' "0". A box holding letters, or a separator the current culture does not accept, fails
        ' below.
        EQU0 = TextBox_EQU0.Text
        EQU1 = TextBox_EQU1.Text
        STR0 = TextBox_STR0.Text
        STR1 = TextBox_STR1.Text
        GEO0 = TextBox_GEO0.Text
        GEO1 = TextBox_GEO1.Text
        PSI0 = TextBox_PSI0.Text
        PSI1 = TextBox_PSI1.Text
        PSI2 = TextBox_PSI2.Text

        Verifica_valori_carico = 1

        'leggi nome carico
        name_l = TextBox_nome_carico.Text
        ' An empty name fails here, but the checks below still run, so the same click can also
        ' produce coefficient messages.
        If name_l = "" Then
            MsgBox("Nome del carico assente")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If

        ' The loop takes its count from the grid but reads the names from table 0, so it relies on
        ' both holding the same loads in the same order. With modifica = 0 every stored name is
        ' compared. For example, with Carico1 and Carico2 stored, entering carico2 fails because
        ' of the text comparison.
        ncarichi = Main.DataGridView_carichi.RowCount
        If modifica = 0 Then
            For t = 1 To ncarichi
                If TextBox_nome_carico.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(t - 1).Item(0) Then
                    MsgBox("Nome del carico esistente")
                    Verifica_valori_carico = 0 * Verifica_valori_carico
                End If
            Next
        ElseIf modifica = 1 Then
            ' When editing, an unchanged name (nome, set by CaricaLoad) jumps past the scan, since
            ' otherwise the load would match its own row. A changed name is compared against every
            ' row.
            If nome = TextBox_nome_carico.Text Then
                GoTo verifica_coefficienti
            End If
            For t = 1 To ncarichi
                If TextBox_nome_carico.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(t - 1).Item(0) Then
                    MsgBox("Nome del carico esistente")
                    Verifica_valori_carico = 0 * Verifica_valori_carico
                End If
            Next
        End If
verifica_coefficienti:

        ' Each of the nine values read above is tested with IsNumeric, which accepts text such as
        ' "-1" or a decimal written in the current culture's format.
        If IsNumeric(EQU0) Then
        Else
            MsgBox("Coefficiente EQU - favorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If

        If IsNumeric(EQU1) Then
        Else
            MsgBox("Coefficiente EQU - sfavorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(STR0) Then
        Else
            MsgBox("Coefficiente STR - favorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(STR1) Then
        Else
            MsgBox("Coefficiente STR - sfavorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(GEO0) Then
        Else
            MsgBox("Coefficiente GEO - favorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(GEO1) Then
        Else
            MsgBox("Coefficiente GEO - sfavorevole errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(PSI0) Then
        Else
            MsgBox("Coefficiente ψ0 errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(PSI1) Then
        Else
            MsgBox("Coefficiente ψ1 errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If
        If IsNumeric(PSI2) Then
        Else
            MsgBox("Coefficiente ψ2 errato")
            Verifica_valori_carico = 0 * Verifica_valori_carico
        End If



        'leggi nome carico
        n = TextBox_nome_carico.Text
        'leggi lunghezza del testo
        Dim count As Integer
        ' The name is scanned character by character. The first '*' shows the error once and stops
        ' the scan; for example, "G*1" fails at its second character.
        count = Len(n)
        For u = 1 To count
            If n.Chars(u - 1) = "*" Then
                MsgBox("Non è possibile utilizzare il simbolo * nel nome del carico", , "Errore")
                Verifica_valori_carico = 0 * Verifica_valori_carico
                Exit For
            End If
        Next

    End Function

    ''' <summary>
    ''' Grows the tables that hold one row per load so the new load has a place. In add mode it
    ''' appends a row to the loads, origin, both group and constraint tables, adds a constraint
    ''' column, and fills the new cells with "" or 0. In edit mode only the first-load guards below
    ''' run. It reads ncarico, so new_load must have set it.
    ''' </summary>
    Public Sub altre_matrici()
        'questa funzione assegna valori nulli alla prima riga delle matrici originali,vincoli e gruppi
        'se il carico è solo definito e non è stato inserito nelle matrici dei carichi originali, vincoli e gruppi

        'Primo carico definito
        If Main.DataSet_archivio_origine.Tables(0).Rows.Count = 0 Then
            Main.DataSet_archivio_origine.Tables(0).Rows.Add()
        End If
        If Main.DataSet_archivio_gruppi.Tables(0).Rows.Count = 0 Then
            Main.DataSet_archivio_gruppi.Tables(0).Rows.Add()
            Main.DataSet_archivio_gruppi.Tables(1).Rows.Add()
        End If

        If modifica = 0 Then
            ' Add_carico fills the row appended here at index ncarico - 1. This holds while
            ' ncarico equals the previous row count plus 1, as set by new_load.
            Main.DataSet_archivio_carichi.Tables(0).Rows.Add()
            'aggiungi carico- matrice origine
            Main.DataSet_archivio_origine.Tables(0).Rows.Add()
            'aggiungi carico- matrice gruppi
            Main.DataSet_archivio_gruppi.Tables(0).Rows.Add()
            Main.DataSet_archivio_gruppi.Tables(1).Rows.Add()
            Main.DataSet_archivio_vincoli.Tables(0).Rows.Add()

            Dim ii, jj, l, j As Integer

            ' aggiungi colonna matrice vincoli 
            Main.DataSet_archivio_vincoli.Tables(0).Columns.Add()

            'Matrice vincoli
            For jj = 1 To ncarico
                ' For ncarico = 3 this clears row 2 (columns 0 to 2) and column 2 (rows 0 to 2),
                ' which are the new load's row and column; the diagonal cell is written twice.
                Main.DataSet_archivio_vincoli.Tables(0).Rows(ncarico - 1).Item(jj - 1) = ""
                Main.DataSet_archivio_vincoli.Tables(0).Rows(jj - 1).Item(ncarico - 1) = ""
            Next

            ' l and ii are read from the tables' current column counts, so every column of the new
            ' rows gets 0 however wide the tables have grown.
            l = (Main.DataSet_archivio_gruppi.Tables(0).Columns.Count)

            ii = (Main.DataSet_archivio_origine.Tables(0).Columns.Count)
            For j = 1 To l
                ' Both group tables are filled at row ncarico using the column count of table 0,
                ' so table 1 must have at least that many columns.
                Main.DataSet_archivio_gruppi.Tables(0).Rows(ncarico).Item(j - 1) = 0
                Main.DataSet_archivio_gruppi.Tables(1).Rows(ncarico).Item(j - 1) = 0
            Next
            'Matrice origine
            For jj = 1 To ii
                Main.DataSet_archivio_origine.Tables(0).Rows(ncarico).Item(jj - 1) = 0
            Next

        End If
    End Sub

    '*******************SEZIONE CARICO****************************'
    Public Sub Add_carico()

        '*************************************************************"
        altre_matrici()
        '******************************************''
        'aggiungi carico- matrice carichi
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(0) = TextBox_nome_carico.Text
        ' Add_carico writes the form into row ncarico - 1 in a fixed column layout that CaricaLoad
        ' reads back: 0 name, 1 structure index, 2 action index, 3 description, 4-13 coefficient
        ' texts, 14-21 check states, 22 SLE choice, 23 type code. altre_matrici has already run,
        ' so in add mode the row exists. The combos are stored as indices rather than texts, so
        ' they stay valid only while the item lists keep their order.
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(1) = ComboBox_tipo_struttura.SelectedIndex
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(2) = ComboBox_tipo_azione.SelectedIndex
        ' The description is cleared first because the loop below appends to the stored value.
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) = ""
        ' Lines are joined with the literal marker $vbCrLf$ rather than a real line break; for
        ' example, the lines "a" and "b" are stored as a$vbCrLf$b. CaricaLoad passes this value
        ' through testo_multilinea when reading it back.
        For i = 1 To RichTextBox_descrizione.Lines.Count
            If i > 1 Then
                Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) & "$vbCrLf$" & RichTextBox_descrizione.Lines(i - 1)
            Else
                Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) = RichTextBox_descrizione.Lines(i - 1)
            End If
        Next
        ' A description with no text is saved as a single space, so a save does not leave an empty
        ' string in column 3.
        If Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) = "" Then
            Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(3) = " "
        End If
        ' The coefficients are stored as the box texts, exactly as typed or as formatted by
        ' assegna_valori_coefficienti, with no conversion to numbers here.
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(4) = TextBox_EQU0.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(5) = TextBox_EQU1.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(6) = TextBox_STR0.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(7) = TextBox_STR1.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(8) = TextBox_GEO0.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(9) = TextBox_GEO1.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(10) = TextBox_PSI0.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(11) = TextBox_PSI1.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(12) = TextBox_PSI2.Text
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(13) = TextBox_PSI2_sis.Text
        ' Check states are stored as Boolean values, which CaricaLoad assigns straight back to
        ' Checked.
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(14) = CheckBox_EQU_min.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(15) = CheckBox_EQU_max.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(16) = CheckBox_STR_min.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(17) = CheckBox_STR_max.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(18) = CheckBox_GEO_min.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(19) = CheckBox_GEO_max.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(20) = CheckBox_princ.Checked
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(21) = CheckBox_sec.Checked
        ' Only the first checked SLE box is recorded, as 1, 2 or 3. The seismic and exceptional
        ' layouts leave all three unchecked, and then column 22 keeps whatever value the row
        ' already had.
        If CheckBox_accidentale_SLE_1.Checked = True Then
            Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 1
        ElseIf CheckBox_accidentale_SLE_01.Checked = True Then
            Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 2
        ElseIf CheckBox_accidentale_SLE_11.Checked = True Then
            Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 3
        End If

        ' tipo_carico was last set by assegna_valori_coefficienti, or read by CaricaLoad, so it
        ' follows the current structure and action selection.
        Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(23) = tipo_carico


        '**********************************************************************************
        'aggiungi carico- lista carichi

        If modifica = 0 Then
            ' Only new loads add a grid row. In edit mode the existing row ncarico - 1 is
            ' overwritten, so the grid rows must stay in load-number order.
            Main.DataGridView_carichi.Rows.Add()
        End If
        ' Unlike the DataSet, the grid shows the combo item texts rather than their indices, plus
        ' the load number in column 0.
        Main.DataGridView_carichi.Item(0, ncarico - 1).Value = ncarico
        Main.DataGridView_carichi.Item(1, ncarico - 1).Value = TextBox_nome_carico.Text
        Main.DataGridView_carichi.Item(2, ncarico - 1).Value = ComboBox_tipo_struttura.SelectedItem
        Main.DataGridView_carichi.Item(3, ncarico - 1).Value = ComboBox_tipo_azione.SelectedItem
        '++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++

        If modifica = 1 Then
            ' A rename in edit mode calls aggiorna_tabelle. nomecaricato comes from load_load, so
            ' this comparison depends on load_load having run for this load. Because it is a text
            ' comparison, a change only in letter case does not count as a rename.
            If nomecaricato <> TextBox_nome_carico.Text Then
                aggiorna_tabelle()
            End If
        End If
    End Sub


    ''' <summary>
    ''' Resets the form to add mode with blank coefficients and a proposed name. It leaves ncarico
    ''' untouched, so new_load is still needed before adding.
    ''' </summary>
    Public Sub clear_def_Load()
        'reimposta tutti i valori
        Button1.Text = "Aggiungi"
        modifica = 0
        Dim carichi_esistenti As Integer
        carichi_esistenti = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        ' & binds more loosely than +, so the count is incremented first: with 4 stored loads the
        ' proposal is "Carico5".
        TextBox_nome_carico.Text = "Carico" & carichi_esistenti + 1
        ' The combo indices are set before the boxes are blanked, since the combo change handlers
        ' refill the coefficient boxes; in the reverse order the boxes would end up filled instead
        ' of blank.
        ComboBox_tipo_azione.SelectedIndex = 0
        ComboBox_tipo_struttura.SelectedIndex = 0
        RichTextBox_descrizione.Text = ""
        ' If the user confirms without typing, Verifica_valori_carico later turns these blank
        ' boxes into "0".
        TextBox_EQU0.Text = ""
        TextBox_EQU1.Text = ""
        TextBox_STR0.Text = ""
        TextBox_STR1.Text = ""
        TextBox_GEO0.Text = ""
        TextBox_GEO1.Text = ""
        TextBox_PSI0.Text = ""
        TextBox_PSI1.Text = ""
        TextBox_PSI2.Text = ""
        TextBox_PSI2_sis.Text = ""
        CheckBox_EQU_min.Checked = True
        CheckBox_EQU_max.Checked = True
        CheckBox_STR_min.Checked = True
        CheckBox_STR_max.Checked = True
        CheckBox_GEO_min.Checked = True
        CheckBox_GEO_max.Checked = True
        CheckBox_princ.Enabled = False
        CheckBox_sec.Enabled = False
        ' Each Checked change runs Controllo_combinazioni, which clears the other two boxes, so
        ' after these three assignments only SLE_11 is left checked.
        CheckBox_accidentale_SLE_1.Checked = True
        CheckBox_accidentale_SLE_01.Checked = True
        CheckBox_accidentale_SLE_11.Checked = True

    End Sub

    ''' <summary>
    ''' Prepares add mode. It numbers the new load one past the stored count (4 stored gives ncarico
    ''' = 5) and forces the combo handlers to run.
    ''' </summary>
    Public Sub new_load()
        'inizializza il numero del carico
        ComboBox_tipo_struttura.SelectedIndex = 2
        ComboBox_tipo_azione.SelectedIndex = 2
        ComboBox_tipo_struttura.SelectedIndex = 0
        ComboBox_tipo_azione.SelectedIndex = 0

        ncarico = Main.DataSet_archivio_carichi.Tables(0).Rows.Count + 1
        modifica = 0
    End Sub

    'apertura carico per modifica
    Public Sub load_load(ByVal n_load)
        ' n_load is the 1-based load number. nomecaricato keeps the stored name so that Add_carico
        ' can tell whether the load was renamed.
        ncarico = n_load
        ' CaricaLoad reads columns 14 to 22 through ncarico rather than its own argument, so
        ' load_load must be called with the same number first.
        modifica = 1
        nomecaricato = Main.DataSet_archivio_carichi.Tables(0).Rows(n_load - 1).Item(0)

    End Sub

    'carica il data grid view
    Public Sub CaricaLoad(ByVal n_Load As Integer)
        'carica carico
        modifica = 1
        ' Edit mode makes Verifica_valori_carico and Add_carico overwrite row n_Load - 1 instead
        ' of appending a row.
        Button1.Text = "Modifica"
        ' The stored type code is read first. The combo assignments below re-run
        ' assegna_valori_coefficienti, which sets tipo_carico again from column 9 of the table for
        ' the stored structure and action.
        tipo_carico = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(23)

        ' These lines put the controls into the permanent-load layout before the stored values
        ' arrive. The combo handlers below then switch to the layout for the stored type.
        GroupBox3.Text = "EQU"
        GroupBox4.Text = "STR"
        GroupBox5.Text = "GEO"
        GroupBox4.Enabled = True
        GroupBox5.Enabled = True
        TextBox_PSI0.Enabled = False
        TextBox_PSI1.Enabled = False
        TextBox_PSI2.Enabled = False
        TextBox_PSI2_sis.Enabled = False
        CheckBox_princ.Checked = True
        CheckBox_princ.Enabled = False
        CheckBox_sec.Checked = True
        CheckBox_sec.Enabled = False
        CheckBox_accidentale_SLE_01.Checked = False
        CheckBox_accidentale_SLE_01.Enabled = False
        CheckBox_EQU_min.Checked = True
        CheckBox_STR_min.Checked = True
        CheckBox_GEO_min.Checked = True
        CheckBox_EQU_max.Checked = True
        CheckBox_STR_max.Checked = True
        CheckBox_GEO_max.Checked = True
        'carichi
        TextBox_nome_carico.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(0)
        ' The structure index must be set before the action index, because its handler rebuilds
        ' the action list and resets the action to 0. Each handler also refills the coefficient
        ' boxes with the table defaults, which the stored texts then overwrite.
        ComboBox_tipo_struttura.SelectedIndex = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(1)
        ComboBox_tipo_azione.SelectedIndex = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(2)
        RichTextBox_descrizione.Text = testo_multilinea(Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(3))
        ' The stored coefficient texts replace the table defaults, so values the user edited
        ' survive reopening.
        TextBox_EQU0.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(4)
        TextBox_EQU1.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(5)
        TextBox_STR0.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(6)
        TextBox_STR1.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(7)
        TextBox_GEO0.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(8)
        TextBox_GEO1.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(9)
        TextBox_PSI0.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(10)
        TextBox_PSI1.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(11)
        TextBox_PSI2.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(12)
        TextBox_PSI2_sis.Text = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(13)
        ' Setting these Checked values fires Controllo_min_max, so each coefficient box's enabled
        ' state follows the restored min/max choices.
        CheckBox_EQU_min.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(14)
        CheckBox_EQU_max.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(15)
        CheckBox_STR_min.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(16)
        CheckBox_STR_max.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(17)
        CheckBox_GEO_min.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(18)
        CheckBox_GEO_max.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(19)
        CheckBox_princ.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(20)
        CheckBox_sec.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(21)

        CheckBox_accidentale_SLE_01.Checked = Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22)
        ' Column 22 holds 1, 2 or 3 for the SLE box that Add_carico saved, and each branch checks
        ' exactly that box. Any other value leaves the boxes as the handlers set them.
        If Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 1 Then
            CheckBox_accidentale_SLE_1.Checked = True
            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_11.Checked = False

        ElseIf Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 2 Then
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_01.Checked = True
            CheckBox_accidentale_SLE_11.Checked = False

        ElseIf Main.DataSet_archivio_carichi.Tables(0).Rows(ncarico - 1).Item(22) = 3 Then
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_11.Checked = True
        End If

        ' nome lets Verifica_valori_carico skip the duplicate check when the name is unchanged.
        nome = Main.DataSet_archivio_carichi.Tables(0).Rows(n_Load - 1).Item(0)

    End Sub

    ''' <summary>
    ''' A structure change must rebuild the action list before the coefficients are read, because
    ''' assegna_valori_coefficienti indexes its table with the current action index.
    ''' </summary>
    Private Sub ComboBox_tipo_struttura_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_tipo_struttura.SelectedIndexChanged
        aggiorna_lista_carichi()
        assegna_valori_coefficienti()
    End Sub

    ''' <summary>
    ''' An action change needs only new coefficients; the action list does not change.
    ''' </summary>
    Private Sub ComboBox_tipo_azione_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBox_tipo_azione.SelectedIndexChanged
        assegna_valori_coefficienti()
    End Sub

    ''' <summary>
    ''' Each item's position is its row index in the matching coefficient table in
    ''' assegna_valori_coefficienti. The lists hold 20 items for index 0, 13 for 1, 16 for 2 and 3
    ''' for 3, matching those tables' row counts, so adding an item needs a table row at the same
    ''' position.
    ''' </summary>
    Public Sub aggiorna_lista_carichi()  ' genera solo la lista dei carichi, in funzione della struttura

        If ComboBox_tipo_struttura.SelectedIndex = 0 Then
            ComboBox_tipo_azione.Items.Clear()
            ComboBox_tipo_azione.Items.AddRange(New Object() {"G1.01 -Azioni permanenti - Peso proprio elementi strutturali",
                                                              "G1.02 -Azioni permanenti - Peso proprio elementi non strutturali e carichi permanenti portati",
                                                              "Q1.01 - Azioni variabili - Categoria A - Ambienti ad uso residenziale",
                                                              "Q1.02 - Azioni variabili - Categoria B - Uffici",
                                                              "Q1.03 - Azioni variabili - Categoria C - Ambienti suscettibili di affollamento",
                                                              "Q1.04 - Azioni variabili - Categoria D - Ambienti ad uso commerciale",
                                                              "Q1.05 - Azioni variabili - Categoria E - Biblioteche, archivi, magazzini e ambienti ad uso industriale",
                                                              "Q1.06 - Azioni variabili - Categoria F - Rimesse e parcheggi (per autoveicoli di peso ≤ 30 kN)",
                                                              "Q1.07 - Azioni variabili - Categoria G - Rimesse e parcheggi (per autoveicoli di peso > 30 kN)",
                                                              "Q1.08 - Azioni variabili - Categoria H - Coperture",
                                                              "Q1.09 - Azioni variabili - Neve (a quota ≤ 1000 m s.l.m.)",
                                                              "Q1.10 - Azioni variabili - Neve (a quota > 1000 m s.l.m.)",
                                                              "Q1.11 - Azioni variabili - Vento",
                                                              "Q1.12 - Azioni variabili - Variazioni termiche",
                                                              "A1.01 - Azione eccezionale - Azione sismica - direzione x",
                                                              "A1.02 - Azione eccezionale - Azione sismica - direzione y",
                                                              "A1.03 - Azione eccezionale - Azione sismica - direzione z",
                                                              "A1.04 - Azione eccezionale - Incendio",
                                                              "A1.05 - Azione eccezionale - Esplosioni",
                                                              "A1.06 - Azione eccezionale - Urti"})
        ElseIf ComboBox_tipo_struttura.SelectedIndex = 1 Then
            ComboBox_tipo_azione.Items.Clear()
            ComboBox_tipo_azione.Items.AddRange(New Object() {"G2.01 -Azioni permanenti - Peso proprio elementi strutturali",
                                                              "G2.02 -Azioni permanenti - Peso proprio elementi non strutturali e carichi permanenti portati",
                                                              "E2.01 - Deformazioni impresse - Distorsioni e presollecitazioni di progetto",
                                                              "E2.02 - Deformazioni impresse - Ritiro e viscosità",
                                                              "E2.03 - Deformazioni impresse - Variazioni termiche",
                                                              "E2.04 - Deformazioni impresse - Cedimenti vincolari",
                                                              "Q2.01 - Azioni variabili generiche",
                                                              "Q2.02 - Azioni variabili da traffico stradale - carico verticale",
                                                              "Q2.03 - Azioni variabili - Effetto dinamico dei carichi accidentiali",
                                                              "Q2.04 - Azioni variabili - Azione di frenamento o di accelerazione",
                                                              "Q2.05 - Azioni variabili - Azione centrifuga",
                                                              "Q2.06 - Azioni variabili - Neve",
                                                              "Q2.07 - Azioni variabili - Vento"})
        ElseIf ComboBox_tipo_struttura.SelectedIndex = 2 Then
            ComboBox_tipo_azione.Items.Clear()
            ComboBox_tipo_azione.Items.AddRange(New Object() {"G3.01 -Azioni permanenti - Peso proprio elementi strutturali",
                                                              "G3.02 -Azioni permanenti - Peso proprio elementi non strutturali e carichi permanenti portati",
                                                              "G3.03 -Azioni permanenti - Ballast",
                                                              "E3.01 - Deformazioni impresse - Distorsioni e presolecitazioni di progetto",
                                                              "E3.02 - Deformazioni impresse - Ritiro e viscosità",
                                                              "E3.03 - Deformazioni impresse - Variazioni termiche",
                                                              "E3.04 - Deformazioni impresse - Cedimenti vincolari",
                                                              "Q3.01 - Azioni variabili generiche",
                                                              "Q3.02 - Azioni variabili da traffico ferroviario - carico verticale LM71",
                                                              "Q3.03 - Azioni variabili da traffico ferroviario - carico verticale SW/0",
                                                              "Q3.04 - Azioni variabili da traffico ferroviario - carico verticale SW/2",
                                                              "Q3.05 - Azioni variabili - Azione di frenatura o di avviamento",
                                                              "Q3.06 - Azioni variabili - Azione centrifuga",
                                                              "Q3.07 - Azioni variabili - Serpeggio",
                                                              "Q3.08 - Azioni variabili - Neve",
                                                              "Q3.09 - Azioni variabili - Vento"})
        ElseIf ComboBox_tipo_struttura.SelectedIndex = 3 Then
            ComboBox_tipo_azione.Items.Clear()
            ComboBox_tipo_azione.Items.AddRange(New Object() {"G4.01 -Azioni permanenti - spinta delle terre",
                                                              "G4.02 -Azioni permanenti - Peso proprio elementi non strutturali e carichi permanenti portati",
                                                              "Q4.01 - Azioni variabili"})

        End If
        ' Selecting the first action fires its change handler, which loads that action's
        ' coefficients. A structure index outside 0 to 3 leaves the previous list in place.
        ComboBox_tipo_azione.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' The structure index picks the table and the action index picks its row. Columns 0 to 8 go to
    ''' the boxes and column 9 to tipo_carico, and the layout for that type is then applied.
    ''' </summary>
    Public Sub assegna_valori_coefficienti() 'assegna i coefficienti in funzione del tipo di struttura e del tipo di azione
        ' The New Double(,) initializers below replace these declared arrays, so the real shapes
        ' come from the literal rows, each 10 columns wide.
        Dim Mazioni_generali(20, 10) As Double
        Dim Mazioni_Ponti_Stradale(13, 10) As Double
        Dim Mazioni_Ponti_Ferroviari(16, 10) As Double
        Dim Mazioni_geotecniche(3, 10) As Double
        Dim struttura, azione As Integer

        ' Columns map as follows: 0 EQU0, 1 EQU1, 2 STR0, 3 STR1, 4 GEO0, 5 GEO1, 6 PSI0, 7 PSI1,
        ' 8 PSI2 and PSI2_sis, 9 type code. Example: structure 0, action 0 gives 0.9, 1.1, 1.0,
        ' 1.3, 1.0, 1.0, 1.0, 1.0, 1.0 and type 0, the permanent layout.
        Mazioni_generali = New Double(,) { _
            {0.9, 1.1, 1.0, 1.3, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.5, 0.3, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.5, 0.3, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.7, 0.6, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.7, 0.6, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 0.9, 0.8, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.7, 0.6, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.5, 0.3, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.0, 0.0, 0.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.5, 0.2, 0.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.7, 0.5, 0.2, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.6, 0.2, 0.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.6, 0.5, 0.0, 1}, _
            {-1.0, 1.0, 0, 0, 0, 0, 1.0, 1.0, 0.3, 2}, _
            {-1.0, 1.0, 0, 0, 0, 0, 1.0, 1.0, 0.3, 3}, _
            {-1.0, 1.0, 0, 0, 0, 0, 1.0, 1.0, 0.3, 4}, _
            {0.0, 1.0, 0, 0, 0, 0, 1.0, 0.0, 0.0, 5}, _
            {0.0, 1.0, 0, 0, 0, 0, 1.0, 0.0, 0.0, 5}, _
            {0.0, 1.0, 0, 0, 0, 0, 1.0, 0.0, 0.0, 5}}

        ' The rows follow the 13 items listed for structure index 1. For example, action 7 gives
        ' STR1 1.35, GEO1 1.15, PSI0 and PSI1 0.75, PSI2 0 and type 1.
        Mazioni_Ponti_Stradale = New Double(,) { _
            {0.9, 1.1, 1.0, 1.35, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 1.0, 1.0, 0}, _
            {0.9, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 1.0, 1.0, 1.0, 1}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 0.6, 0.6, 0.5, 1}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 1.0, 1.0, 1.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.0, 0.0, 0.0, 1}, _
            {0.0, 1.35, 0.0, 1.35, 0.0, 1.15, 0.75, 0.75, 0, 1}, _
            {0.0, 1.35, 0.0, 1.35, 0.0, 1.15, 0.75, 0.75, 0, 1}, _
            {0.0, 1.35, 0.0, 1.35, 0.0, 1.15, 0.75, 0.75, 0, 1}, _
            {0.0, 1.35, 0.0, 1.35, 0.0, 1.15, 0.75, 0.75, 0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.0, 0.0, 0.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.6, 0.2, 0.0, 1}}

        ' The rows follow the 16 items listed for structure index 2. For example, action 8 gives
        ' EQU1 and STR1 1.45, GEO1 1.25, PSI0 and PSI1 0.8, PSI2 0 and type 1.
        Mazioni_Ponti_Ferroviari = New Double(,) { _
            {0.9, 1.1, 1.0, 1.35, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 1.0, 1.0, 0}, _
            {0.9, 1.5, 1.0, 1.5, 1.0, 1.3, 1.0, 1.0, 1.0, 0}, _
            {0.9, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 1.0, 1.0, 1.0, 1}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 0.6, 0.6, 0.5, 1}, _
            {0.0, 1.2, 0.0, 1.2, 0.0, 1.0, 1.0, 1.0, 1.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 0.0, 0.0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.45, 0.0, 1.45, 0.0, 1.25, 0.8, 0.8, 0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.0, 0.0, 0.0, 1}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 0.6, 0.6, 0.5, 1}}

        ' The three rows follow the three items listed for structure index 3.
        Mazioni_geotecniche = New Double(,) { _
            {0.9, 1.1, 1.0, 1.3, 1.0, 1.0, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 1.0, 1.0, 0}, _
            {0.0, 1.5, 0.0, 1.5, 0.0, 1.3, 1.0, 0.7, 0.0, 1}}

        'seleziona immediatamente la struttura e l'azione
        struttura = ComboBox_tipo_struttura.SelectedIndex
        ' An action index past the chosen table's last row, or -1 when nothing is selected, raises
        ' an index error in the lookups below.
        azione = ComboBox_tipo_azione.SelectedIndex

        'struttura= generali
        If struttura = 0 Then
            ' Assigning a Double to Text formats it with the current culture, so 0.9 may appear as
            ' 0,9. IsNumeric in Verifica_valori_carico uses the same culture, so the text still
            ' passes.
            TextBox_EQU0.Text = Mazioni_generali(azione, 0)
            TextBox_EQU1.Text = Mazioni_generali(azione, 1)
            TextBox_STR0.Text = Mazioni_generali(azione, 2)
            TextBox_STR1.Text = Mazioni_generali(azione, 3)
            TextBox_GEO0.Text = Mazioni_generali(azione, 4)
            TextBox_GEO1.Text = Mazioni_generali(azione, 5)
            TextBox_PSI0.Text = Mazioni_generali(azione, 6)
            TextBox_PSI1.Text = Mazioni_generali(azione, 7)
            TextBox_PSI2.Text = Mazioni_generali(azione, 8)
            ' PSI2_sis starts as a copy of column 8. The user can change it separately only where
            ' the layout below enables it, which is for the variable and seismic types.
            TextBox_PSI2_sis.Text = Mazioni_generali(azione, 8)
            tipo_carico = Mazioni_generali(azione, 9)
        End If

        'struttura= ponti stradali
        If struttura = 1 Then
            TextBox_EQU0.Text = Mazioni_Ponti_Stradale(azione, 0)
            TextBox_EQU1.Text = Mazioni_Ponti_Stradale(azione, 1)
            TextBox_STR0.Text = Mazioni_Ponti_Stradale(azione, 2)
            TextBox_STR1.Text = Mazioni_Ponti_Stradale(azione, 3)
            TextBox_GEO0.Text = Mazioni_Ponti_Stradale(azione, 4)
            TextBox_GEO1.Text = Mazioni_Ponti_Stradale(azione, 5)
            TextBox_PSI0.Text = Mazioni_Ponti_Stradale(azione, 6)
            TextBox_PSI1.Text = Mazioni_Ponti_Stradale(azione, 7)
            TextBox_PSI2.Text = Mazioni_Ponti_Stradale(azione, 8)
            TextBox_PSI2_sis.Text = Mazioni_Ponti_Stradale(azione, 8)
            tipo_carico = Mazioni_Ponti_Stradale(azione, 9)
        End If

        'struttura= ponti ferroviari
        If struttura = 2 Then
            TextBox_EQU0.Text = Mazioni_Ponti_Ferroviari(azione, 0)
            TextBox_EQU1.Text = Mazioni_Ponti_Ferroviari(azione, 1)
            TextBox_STR0.Text = Mazioni_Ponti_Ferroviari(azione, 2)
            TextBox_STR1.Text = Mazioni_Ponti_Ferroviari(azione, 3)
            TextBox_GEO0.Text = Mazioni_Ponti_Ferroviari(azione, 4)
            TextBox_GEO1.Text = Mazioni_Ponti_Ferroviari(azione, 5)
            TextBox_PSI0.Text = Mazioni_Ponti_Ferroviari(azione, 6)
            TextBox_PSI1.Text = Mazioni_Ponti_Ferroviari(azione, 7)
            TextBox_PSI2.Text = Mazioni_Ponti_Ferroviari(azione, 8)
            TextBox_PSI2_sis.Text = Mazioni_Ponti_Ferroviari(azione, 8)
            tipo_carico = Mazioni_Ponti_Ferroviari(azione, 9)
        End If

        'struttura= geotecniche
        If struttura = 3 Then
            TextBox_EQU0.Text = Mazioni_geotecniche(azione, 0)
            TextBox_EQU1.Text = Mazioni_geotecniche(azione, 1)
            TextBox_STR0.Text = Mazioni_geotecniche(azione, 2)
            TextBox_STR1.Text = Mazioni_geotecniche(azione, 3)
            TextBox_GEO0.Text = Mazioni_geotecniche(azione, 4)
            TextBox_GEO1.Text = Mazioni_geotecniche(azione, 5)
            TextBox_PSI0.Text = Mazioni_geotecniche(azione, 6)
            TextBox_PSI1.Text = Mazioni_geotecniche(azione, 7)
            TextBox_PSI2.Text = Mazioni_geotecniche(azione, 8)
            TextBox_PSI2_sis.Text = Mazioni_geotecniche(azione, 8)
            tipo_carico = Mazioni_geotecniche(azione, 9)
        End If

        ' tipo_carico selects the layout: 0 permanent, 1 variable, 2 to 4 seismic x, y, z, and 5
        ' exceptional. Each Checked change here fires Controllo_min_max or Controllo_combinazioni,
        ' which can alter Enabled states set earlier in the same branch, so the order of the lines
        ' matters.
        If tipo_carico = 0 Then 'permanente
            GroupBox3.Text = "EQU"
            GroupBox4.Text = "STR"
            GroupBox5.Text = "GEO"
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            TextBox_PSI0.Enabled = False
            TextBox_PSI1.Enabled = False
            TextBox_PSI2.Enabled = False
            TextBox_PSI2_sis.Enabled = False
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = False
            CheckBox_sec.Checked = False
            CheckBox_sec.Enabled = False
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = True
            CheckBox_accidentale_SLE_1.Enabled = False

            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_01.Enabled = False

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = False

            CheckBox_EQU_min.Checked = True
            CheckBox_STR_min.Checked = True
            CheckBox_GEO_min.Checked = True

            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = True
            CheckBox_GEO_max.Checked = True

        ElseIf tipo_carico = 1 Then  'variabile verticale
            GroupBox3.Text = "EQU"
            GroupBox4.Text = "STR"
            GroupBox5.Text = "GEO"
            GroupBox4.Enabled = True
            GroupBox5.Enabled = True
            ' Variable loads unlock the ψ boxes and default to the middle SLE box; the user can
            ' switch to either of the other two.
            TextBox_PSI0.Enabled = True
            TextBox_PSI1.Enabled = True
            TextBox_PSI2.Enabled = True
            TextBox_PSI2_sis.Enabled = True
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = True
            CheckBox_sec.Checked = True
            CheckBox_sec.Enabled = True
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_1.Enabled = True

            CheckBox_accidentale_SLE_01.Checked = True
            CheckBox_accidentale_SLE_01.Enabled = True

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = True


            CheckBox_EQU_min.Checked = True
            CheckBox_STR_min.Checked = True
            CheckBox_GEO_min.Checked = True

            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = True
            CheckBox_GEO_max.Checked = True


        ElseIf tipo_carico = 2 Then 'sismica x
            ' The seismic types reuse the first group for their coefficient and disable the other
            ' two. Only the EQU pair stays checked, and unchecking the STR and GEO pairs makes
            ' Controllo_min_max disable their boxes too. All three SLE boxes end unchecked and
            ' locked.
            GroupBox3.Text = "Sismica x"
            GroupBox4.Text = "-"
            GroupBox5.Text = "-"
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            TextBox_PSI0.Enabled = False
            TextBox_PSI1.Enabled = False
            TextBox_PSI2.Enabled = False
            TextBox_PSI2_sis.Enabled = True
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = True
            CheckBox_sec.Checked = True
            CheckBox_sec.Enabled = True
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_1.Enabled = False

            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_01.Enabled = False

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = False

            CheckBox_EQU_min.Checked = True
            CheckBox_GEO_min.Checked = False
            CheckBox_STR_min.Checked = False
            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = False
            CheckBox_GEO_max.Checked = False


        ElseIf tipo_carico = 3 Then 'sismica y
            ' Same layout as seismic x; only the first group's title and the type code 3 differ.
            GroupBox3.Text = "Sismica y"
            GroupBox4.Text = "-"
            GroupBox5.Text = "-"
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            TextBox_PSI0.Enabled = False
            TextBox_PSI1.Enabled = False
            TextBox_PSI2.Enabled = False
            TextBox_PSI2_sis.Enabled = True
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = True
            CheckBox_sec.Checked = True
            CheckBox_sec.Enabled = True
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_1.Enabled = False

            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_01.Enabled = False

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = False

            CheckBox_EQU_min.Checked = True
            CheckBox_GEO_min.Checked = False
            CheckBox_STR_min.Checked = False
            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = False
            CheckBox_GEO_max.Checked = False


        ElseIf tipo_carico = 4 Then  'sismica z
            ' Same layout as the other seismic directions, with type code 4.
            GroupBox3.Text = "Sismica z"
            GroupBox4.Text = "-"
            GroupBox5.Text = "-"
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            TextBox_PSI0.Enabled = False
            TextBox_PSI1.Enabled = False
            TextBox_PSI2.Enabled = False
            TextBox_PSI2_sis.Enabled = True
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = True
            CheckBox_sec.Checked = True
            CheckBox_sec.Enabled = True
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_1.Enabled = False

            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_01.Enabled = False

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = False

            CheckBox_EQU_min.Checked = True
            CheckBox_GEO_min.Checked = False
            CheckBox_STR_min.Checked = False
            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = False
            CheckBox_GEO_max.Checked = False
        ElseIf tipo_carico = 5 Then  'eccezionale
            ' Exceptional loads use the seismic layout but also lock PSI2_sis and both
            ' principal/secondary boxes, which leaves the first group as the only editable
            ' coefficients.
            GroupBox3.Text = "Eccezionale"
            GroupBox4.Text = "-"
            GroupBox5.Text = "-"
            GroupBox4.Enabled = False
            GroupBox5.Enabled = False
            TextBox_PSI0.Enabled = False
            TextBox_PSI1.Enabled = False
            TextBox_PSI2.Enabled = False
            TextBox_PSI2_sis.Enabled = False
            CheckBox_princ.Checked = True
            CheckBox_princ.Enabled = False
            CheckBox_sec.Checked = True
            CheckBox_sec.Enabled = False
            'combinazioni
            CheckBox_accidentale_SLE_1.Checked = False
            CheckBox_accidentale_SLE_1.Enabled = False

            CheckBox_accidentale_SLE_01.Checked = False
            CheckBox_accidentale_SLE_01.Enabled = False

            CheckBox_accidentale_SLE_11.Checked = False
            CheckBox_accidentale_SLE_11.Enabled = False

            CheckBox_EQU_min.Checked = True
            CheckBox_GEO_min.Checked = False
            CheckBox_STR_min.Checked = False
            CheckBox_EQU_max.Checked = True
            CheckBox_STR_max.Checked = False
            CheckBox_GEO_max.Checked = False
        End If

    End Sub

    ''' <summary>
    ''' Keeps at least one box checked in each min/max pair and in the principal/secondary pair.
    ''' When one box of a pair is unchecked, the other box is disabled so it cannot be unchecked
    ''' too, and the unchecked side's coefficient box is disabled. Example: unchecking EQU_min
    ''' disables TextBox_EQU0 and locks EQU_max in its checked state.
    ''' </summary>
    Public Sub Controllo_min_max() 'controlla se la verifica massima o minima è selezionata
        If CheckBox_EQU_min.Checked Then
            TextBox_EQU0.Enabled = True
            CheckBox_EQU_max.Enabled = True
        Else
            TextBox_EQU0.Enabled = False
            CheckBox_EQU_max.Enabled = False
        End If
        If CheckBox_EQU_max.Checked Then
            TextBox_EQU1.Enabled = True
            CheckBox_EQU_min.Enabled = True
        Else
            TextBox_EQU1.Enabled = False
            CheckBox_EQU_min.Enabled = False
        End If

        If CheckBox_STR_min.Checked Then
            TextBox_STR0.Enabled = True
            CheckBox_STR_max.Enabled = True
        Else
            TextBox_STR0.Enabled = False
            CheckBox_STR_max.Enabled = False
        End If
        If CheckBox_STR_max.Checked Then
            TextBox_STR1.Enabled = True
            CheckBox_STR_min.Enabled = True
        Else
            TextBox_STR1.Enabled = False
            CheckBox_STR_min.Enabled = False
        End If

        If CheckBox_GEO_min.Checked Then
            TextBox_GEO0.Enabled = True
            CheckBox_GEO_max.Enabled = True
        Else
            TextBox_GEO0.Enabled = False
            CheckBox_GEO_max.Enabled = False
        End If
        If CheckBox_GEO_max.Checked Then
            TextBox_GEO1.Enabled = True
            CheckBox_GEO_min.Enabled = True
        Else
            TextBox_GEO1.Enabled = False
            CheckBox_GEO_min.Enabled = False
        End If

        ' princ and sec have no coefficient box, so only the mutual lock applies to them.
        If CheckBox_princ.Checked Then
            CheckBox_sec.Enabled = True
        Else
            CheckBox_sec.Enabled = False
        End If
        If CheckBox_sec.Checked Then
            CheckBox_princ.Enabled = True
        Else
            CheckBox_princ.Enabled = False
        End If

    End Sub

    ''' <summary>
    ''' Makes the three SLE boxes behave like radio buttons: checking one clears the others, and
    ''' unchecking the only checked one re-checks it. The assignments re-enter this sub through the
    ''' other boxes' handlers, and those calls find their own box unchecked and do nothing further.
    ''' </summary>
    Public Sub Controllo_combinazioni(ByVal combinazione) 'controllo check combinazioni SLE
        ' Example: SLE_1 is the only checked box and the user clears it. All three are now false,
        ' so SLE_1 is checked again, which re-enters with combinazione 1 and clears the other two,
        ' already false.
        If CheckBox_accidentale_SLE_1.Checked = False And CheckBox_accidentale_SLE_01.Checked = False And CheckBox_accidentale_SLE_11.Checked = False Then
            'inserisci verifica per assegnare un valore 0/1 in funzione del carico accidentale selezionato
            If combinazione = 1 Then
                CheckBox_accidentale_SLE_1.Checked = True
            ElseIf combinazione = 2 Then
                CheckBox_accidentale_SLE_01.Checked = True
            ElseIf combinazione = 3 Then
                CheckBox_accidentale_SLE_11.Checked = True
            End If
        End If
        ' Example: SLE_01 is checked and the user checks SLE_11. The call with combinazione 3
        ' finds SLE_11 checked and clears SLE_1 and SLE_01.
        If combinazione = 1 Then
            If CheckBox_accidentale_SLE_1.Checked = True Then
                CheckBox_accidentale_SLE_1.Checked = True
                CheckBox_accidentale_SLE_01.Checked = False
                CheckBox_accidentale_SLE_11.Checked = False
            End If
        ElseIf combinazione = 2 Then
            If CheckBox_accidentale_SLE_01.Checked = True Then
                CheckBox_accidentale_SLE_1.Checked = False
                CheckBox_accidentale_SLE_01.Checked = True
                CheckBox_accidentale_SLE_11.Checked = False
            End If
        ElseIf combinazione = 3 Then
            If CheckBox_accidentale_SLE_11.Checked = True Then
                CheckBox_accidentale_SLE_1.Checked = False
                CheckBox_accidentale_SLE_01.Checked = False
                CheckBox_accidentale_SLE_11.Checked = True
            End If
        End If
    End Sub


    ''' <summary>
    ''' Returns a two-element string array holding the structure and action texts. Setting the
    ''' indices fires the combo handlers, so the coefficient boxes and the tipo_carico field are
    ''' reset as a side effect.
    ''' </summary>
    Public Function menu_tipo_carico(ByVal struttura, ByVal azione)
        'tipo_permanente
        Dim testi(2) As String
        'seleziona immediatamente la struttura e l'azione
        ComboBox_tipo_struttura.SelectedIndex = struttura
        ' The structure index is set first because its handler rebuilds the action list. The
        ' action index must be valid for that rebuilt list, for example 0 to 2 when struttura is
        ' 3.
        ComboBox_tipo_azione.SelectedIndex = azione

        ' testi(2) has indices 0 to 2; only the first two are filled and index 2 stays Nothing.
        ' SelectedItem is converted to String on assignment.
        testi(0) = ComboBox_tipo_struttura.SelectedItem
        testi(1) = ComboBox_tipo_azione.SelectedItem

        menu_tipo_carico = testi
    End Function

End Class
