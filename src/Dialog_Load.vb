' Fills a dialog's load table from the main form's archives and exports it to Excel.
' carica_tabella, called from the main form, first caches the load, group and origin counts in
' form fields and builds one grid row per load. Each carica_ method then writes its own columns,
' so every later step depends on those counts and rows. Cells with no value or with a disabled
' flag show "-". The toolbar button starts a hidden Excel instance, trims the new workbook to one
' sheet and hands it to the export routine before showing Excel; Option Compare Text makes the
' string comparisons with "-" and "" case-insensitive.
Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Partial Public Class Dialog_Load

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' Setting DialogResult tells the caller of ShowDialog that the user confirmed, and Close
        ' then returns control to it.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub
    ' CHIAMATA DAL MAIN
    Public Sub carica_tabella()

        ' carica_valori must run first because crea_righe and every loader below loop up to
        ' ncarichi. crea_righe must come before the loaders because they write into existing rows
        ' by index.
        carica_valori()
        crea_righe()
        carica_nomi_carichi()
        carica_tipo_di_struttura()
        carica_tipo_di_azione()
        carica_origine()
        carica_gruppi()
        carica_vincoli()
        carica_gamma_EQU()
        carica_gamma_STR()
        carica_gamma_GEO()
        carica_psi()
        carica_gamma_SLE()
        Carica_tipo_combinazione()

    End Sub

#Region "Caricamento tabella"

    ' CARICA VALORI
    ' Serve a memorizzare alcuni valori utilizzati nelle funzioni successive
    Public Sub carica_valori()

        ' There is one grid row per record in the loads archive, while groups and origins are
        ' counted by columns, one column per group or origin.
        ncarichi = Main.DataSet_archivio_carichi.Tables(0).Rows.Count
        ngruppi = Main.DataSet_archivio_gruppi.Tables(0).Columns.Count
        norigini = Main.DataSet_archivio_origine.Tables(0).Columns.Count
        matrice_parametri = Parametri_carichi_standard()
        vettore_riduzione_per_origini = Vettore_origini()

    End Sub


    ''' <summary>
    ''' Set by carica_valori and used as the loop bound by every loader, so it is stale until
    ''' carica_valori runs again.
    ''' </summary>
    Dim ncarichi As Integer
    Dim ngruppi As Integer
    Dim norigini As Integer
    Dim matrice_parametri(,) As Integer
    Dim vettore_riduzione_per_origini(,) As Integer
    Dim vettore_riduzione_per_vincoli(,) As Integer
    Dim tipo_combinazione As Integer


    ' CREA RIGHE
    Public Sub crea_righe()

        ' Clearing first means a repeated call to carica_tabella rebuilds exactly ncarichi rows
        ' instead of appending to the old ones.
        DataGridView_carichi.Rows.Clear()
        For i = 1 To ncarichi
            DataGridView_carichi.Rows.Add()
        Next

    End Sub

    ' CARICA NOMI CARICHI
    Public Sub carica_nomi_carichi()

        For i = 1 To ncarichi
            ' Column 0 holds the 1-based load number and column 1 the name from the first field of
            ' the archive record.
            DataGridView_carichi(0, i - 1).Value = i
            DataGridView_carichi(1, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(0)
        Next

    End Sub

    ' CARICA TIPO DI STRUTTURA
    Public Sub carica_tipo_di_struttura()

        For i = 1 To ncarichi
            ' Copied straight from the main form's grid, which must have at least ncarichi rows in
            ' the same order as the archive.
            DataGridView_carichi(2, i - 1).Value = Main.DataGridView_carichi(2, i - 1).Value
        Next

    End Sub

    ' CARICA TIPO DI AZIONI
    Public Sub carica_tipo_di_azione()

        For i = 1 To ncarichi
            DataGridView_carichi(3, i - 1).Value = Main.DataGridView_carichi(3, i - 1).Value
        Next

    End Sub

    ' CARICA ORIGINE CARICO
    ' Contollo se una particolare origine vale 0 o meno di quell'origine per quel particolare carico
    Public Sub carica_origine()

        For i = 1 To ncarichi
            DataGridView_carichi(4, i - 1).Value = "-"
            For j = 1 To norigini
                ' Row 0 of the origins archive holds the origin names, so load i is read from row
                ' i and the table needs ncarichi + 1 rows. No later match resets the cell, so the
                ' last nonzero origin wins: with origins A, B, C and values 1, 0, 2 the cell shows
                ' C, and with all zeros it stays "-".
                If Main.DataSet_archivio_origine.Tables(0).Rows(i - 1 + 1).Item(j - 1) <> 0 Then
                    DataGridView_carichi(4, i - 1).Value = Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(j - 1)
                End If
            Next
        Next

    End Sub

    ' CARICA GRUPPI
    ' Contollo se un particolare gruppo vale 0 o meno di quell'origine per quel particolare carico
    Public Sub carica_gruppi()

        For i = 1 To ncarichi
            DataGridView_carichi(5, i - 1).Value = "-"
            For j = 1 To ngruppi
                ' Same layout as the origins archive, with names in row 0, but every nonzero group
                ' is listed: groups G1, G2, G3 with values 1, 0, 1 give "G1, G3".
                If Main.DataSet_archivio_gruppi.Tables(0).Rows(i - 1 + 1).Item(j - 1) <> 0 Then
                    ' The "-" placeholder marks an empty list, so the first name replaces it and
                    ' later names are appended after a comma.
                    If DataGridView_carichi(5, i - 1).Value = "-" Then
                        DataGridView_carichi(5, i - 1).Value = Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(j - 1)
                    Else
                        DataGridView_carichi(5, i - 1).Value = DataGridView_carichi(5, i - 1).Value & ", " & Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(j - 1)
                    End If
                End If
            Next

        Next

    End Sub

    ' CARICA VINCOLI
    Public Sub carica_vincoli()

        Dim nome_effetto_da_vincolo As String
        ' Slot 0 collects the loads linked to load i with value 1 and slot 1 those linked with -1.
        ' Unset String elements are Nothing, which VB treats as equal to "", so the first name
        ' goes in without a leading comma.
        Dim vettore_riduzione_vincolo(ncarichi, 2) As String
        For i = 1 To ncarichi

            For k = 1 To ncarichi

                ' Row i, column k of the constraints archive relates load i to load k. Empty cells
                ' are skipped before the numeric tests, and values other than 1 and -1 are
                ' ignored.
                If Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(k - 1) = "" Then
                ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(k - 1) = 1 Then
                    nome_effetto_da_vincolo = Main.DataSet_archivio_carichi.Tables(0).Rows(k - 1)(0)
                    If vettore_riduzione_vincolo(i - 1, 0) = "" Then
                        vettore_riduzione_vincolo(i - 1, 0) = vettore_riduzione_vincolo(i - 1, 0) + nome_effetto_da_vincolo
                    Else
                        vettore_riduzione_vincolo(i - 1, 0) = vettore_riduzione_vincolo(i - 1, 0) + ", " + nome_effetto_da_vincolo
                    End If
                ElseIf Main.DataSet_archivio_vincoli.Tables(0).Rows(i - 1).Item(k - 1) = -1 Then
                    nome_effetto_da_vincolo = Main.DataSet_archivio_carichi.Tables(0).Rows(k - 1)(0)
                    If vettore_riduzione_vincolo(i - 1, 1) = "" Then
                        vettore_riduzione_vincolo(i - 1, 1) = vettore_riduzione_vincolo(i - 1, 1) + nome_effetto_da_vincolo
                    Else
                        vettore_riduzione_vincolo(i - 1, 1) = vettore_riduzione_vincolo(i - 1, 1) + ", " + nome_effetto_da_vincolo
                    End If
                End If

            Next

        Next

        ' Example: if row 1 holds 1 for loads 2 and 4 and -1 for load 3, column 6 shows "name2,
        ' name4" and column 7 shows "name3". A load with no links shows "-" in both columns.
        For i = 1 To ncarichi
            If vettore_riduzione_vincolo(i - 1, 0) = "" Then
                DataGridView_carichi(6, i - 1).Value = "-"
            Else
                DataGridView_carichi(6, i - 1).Value = vettore_riduzione_vincolo(i - 1, 0)
            End If
            If vettore_riduzione_vincolo(i - 1, 1) = "" Then
                DataGridView_carichi(7, i - 1).Value = "-"
            Else
                DataGridView_carichi(7, i - 1).Value = vettore_riduzione_vincolo(i - 1, 1)
            End If
        Next


    End Sub

    ' CARICA GAMMA EQU
    Public Sub carica_gamma_EQU()

        For i = 1 To ncarichi
            DataGridView_carichi(8, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(4)
            DataGridView_carichi(9, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(5)

            ' Fields 14 and 15 are enable flags for the two EQU factors in fields 4 and 5. Each
            ' value is written first and then masked with "-" when its flag is False.
            If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(14) = False Then
                DataGridView_carichi(8, i - 1).Value = "-"
            End If
            If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(15) = False Then
                DataGridView_carichi(9, i - 1).Value = "-"
            End If
        Next

    End Sub

    ' CARICA GAMMA STR
    Public Sub carica_gamma_STR()

        ' The array allocated here is replaced by the one Vettore_tipologia_carico returns, which
        ' must hold at least ncarichi entries indexed from 0.
        Dim vettore_caratteristica_carico(ncarichi) As Integer
        vettore_caratteristica_carico = Vettore_tipologia_carico()

        For i = 1 To ncarichi
            ' Only loads whose type code is 1 or less show STR factors, taken from fields 6 and 7
            ' and masked by flags 16 and 17. Higher codes get "-" in both columns.
            If vettore_caratteristica_carico(i - 1) <= 1 Then
                DataGridView_carichi(10, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(6)
                DataGridView_carichi(11, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(7)

                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(16) = False Then
                    DataGridView_carichi(10, i - 1).Value = "-"
                End If
                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(17) = False Then
                    DataGridView_carichi(11, i - 1).Value = "-"
                End If
            Else
                DataGridView_carichi(10, i - 1).Value = "-"
                DataGridView_carichi(11, i - 1).Value = "-"
            End If

        Next

    End Sub

    ' CARICA GAMMA GEO
    Public Sub carica_gamma_GEO()

        For i = 1 To ncarichi
            ' Unlike carica_gamma_STR, this method fetches the type array again on every pass of
            ' the loop.
            Dim vettore_caratteristica_carico(ncarichi) As Integer
            vettore_caratteristica_carico = Vettore_tipologia_carico()

            ' Same rule as the STR columns, with fields 8 and 9 gated by flags 18 and 19.
            If vettore_caratteristica_carico(i - 1) <= 1 Then
                DataGridView_carichi(12, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(8)
                DataGridView_carichi(13, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(9)

                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(18) = False Then
                    DataGridView_carichi(12, i - 1).Value = "-"
                End If
                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(19) = False Then
                    DataGridView_carichi(13, i - 1).Value = "-"
                End If
            Else
                DataGridView_carichi(12, i - 1).Value = "-"
                DataGridView_carichi(13, i - 1).Value = "-"
            End If
        Next

    End Sub

    ' CARICA PSI
    Public Sub carica_psi()

        For i = 1 To ncarichi
            ' Fields 10 to 13 go to columns 14 to 17 unconditionally, with no flag and no "-"
            ' placeholder.
            DataGridView_carichi(14, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(10)
            DataGridView_carichi(15, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(11)
            DataGridView_carichi(16, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(12)
            DataGridView_carichi(17, i - 1).Value = Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(13)
        Next

    End Sub

    ' CARICA GAMMA SLE
    Public Sub carica_gamma_SLE()

        For i = 1 To ncarichi
            ' Field 23 equal to 1 enables the SLE column, and field 22 selects its text: 1 gives
            ' "1", 2 gives "0/1" and 3 gives "-1/1". Any other code leaves the cell as crea_righe
            ' created it, with no value.
            If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(23) = 1 Then
                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(22) = 1 Then
                    DataGridView_carichi(18, i - 1).Value = "1"
                ElseIf Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(22) = 2 Then
                    DataGridView_carichi(18, i - 1).Value = "0/1"
                ElseIf Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(22) = 3 Then
                    DataGridView_carichi(18, i - 1).Value = "-1/1"
                End If

            Else
                DataGridView_carichi(18, i - 1).Value = "-"
            End If
        Next

    End Sub

    ' CARICA TIPO COMBINAZIONE
    Public Sub Carica_tipo_combinazione()

        Dim vettore_caratteristica_carico(ncarichi) As Integer
        vettore_caratteristica_carico = Vettore_tipologia_carico()

        For i = 1 To ncarichi
            ' The threshold here is 0, not 1 as in the STR and GEO columns, so a type code of 0 or
            ' less means Permanente. Otherwise field 20 marks a principal load and field 21 adds
            ' the secondary role: True/True gives "Princ/Sec", True/False gives "Principale", and
            ' False with anything gives "Secondario".
            If vettore_caratteristica_carico(i - 1) <= 0 Then
                DataGridView_carichi(19, i - 1).Value = "Permanente"
            ElseIf Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(20) = True Then
                If Main.DataSet_archivio_carichi.Tables(0).Rows(i - 1).Item(21) = True Then
                    DataGridView_carichi(19, i - 1).Value = "Princ/Sec"
                Else
                    DataGridView_carichi(19, i - 1).Value = "Principale"
                End If
            Else
                DataGridView_carichi(19, i - 1).Value = "Secondario"
            End If
        Next
    End Sub
#End Region

#Region "Export su Excel"
    ' ###############################################################################################################
    ' 
    '                                               E X C E L   D A T A
    ' 
    ' ###############################################################################################################
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        ' Declared as Nothing so that the Is Nothing test below also covers a failed constructor.
        Dim newExcel As Excel.Application = Nothing
        ' Without Excel the creation throws, and the check below finds nothing.
        Try
            newExcel = New Excel.Application
            ' Excel stays hidden while the sheet is prepared and filled, and is shown only at the
            ' end.
            newExcel.Visible = False
            newExcel.Workbooks.Add()
        Catch ex As Runtime.InteropServices.COMException
            newExcel = Nothing
        End Try
        If (newExcel Is Nothing) Then
            MsgBox("Excel non installato!!", , "Errore")
        Else
            Dim newWorkSheet As Excel.Worksheet
            ' Excel refuses to delete a workbook's last sheet, so the loop stops at one. The
            ' number of sheets in a new workbook depends on the user's Excel settings.
            While newExcel.Worksheets.Count <> 1
                newExcel.Worksheets(1).Delete
            End While
            newExcel.Worksheets.Add()
            newExcel.Worksheets(1).Delete
            ' Il ciclo serve per creare fogli di lavoro su excel senza incorrere in errori
            ' Questo ciclo serve anche per cancellare tutti i fogli di lavoro in eccesso
            ' .Add aggiunge il foglio di lavoro prima di 1 cioè come primo foglio di lavoro
            ' .Delete cancella 1 cioè il primo foglio
            Dim n_fogli As Integer
            n_fogli = 1
            ' n_fogli is the number of sheets the export needs. Any missing sheets are added
            ' here.
            If newExcel.Worksheets.Count < n_fogli Then
                ' With one sheet left and n_fogli = 1 this loop does not run; raising n_fogli adds
                ' the missing sheets.
                For index As Integer = 1 To n_fogli - newExcel.Worksheets.Count
                    newExcel.Worksheets.Add()
                Next
            End If
            ' Il ciclo serve per fare in modo di avere sempre abbastanza fogli di lavoro
            ' The sheet is selected so that ActiveSheet returns it on the next line.
            newExcel.Worksheets(1).Select
            newWorkSheet = newExcel.ActiveSheet  'Selezione del foglio di lavoro attivo
            ' In questo punto assegneremo a newWorksheet il valore assegnato del foglio attivo
            Dialog_Export_Excel.excel_tabella_carichi(newWorkSheet)
            newExcel.DisplayAlerts = False
            newExcel.DisplayAlerts = True
            ' Making Excel visible hands the workbook to the user. It is neither saved nor closed
            ' here, so the Excel process stays open until the user closes it.
            newExcel.Visible = True
        End If
    End Sub
#End Region

End Class
