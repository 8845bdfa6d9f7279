Option Compare Text
Imports Excel = Microsoft.Office.Interop.Excel
Public Class Dialog_Analisi

    '###########################################################################################################
    '
    ' Procedure per il caricamento dell'analisi attiva
    '
    '###########################################################################################################
    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        ' The ticks are written back into the dataset before the combination count is recomputed.
        aggiorna_analisi()
        '#### Faccio ricalcolare il numero di combinazioni
        Module_COMB.Numero_combinazioni()

        ' OK_Button has no DialogResult in the designer, so the caller only sees OK because it is
        ' set here.
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    '###########################################################################################################
    '
    'Procedura per il caricamento dei dati dentro la tabella
    '
    '###########################################################################################################
    Sub carica_tabella()
        ' Group names are read from row 0 of the groups table, one column per group.
        Me.DataGridView_Analisi_Attive.Rows.Clear()
        '##### Carico le celle
        For Rig = 1 To Main.DataSet_archivio_analisi.Tables(0).Rows.Count
            ' AllowUserToAddRows is False, so there is no placeholder row and grid row Rig - 1
            ' matches dataset row Rig - 1.
            DataGridView_Analisi_Attive.Rows.Add()
            ' Scrivo il nome del gruppo di carico
            DataGridView_Analisi_Attive.Item(0, Rig - 1).Value = Main.DataSet_archivio_gruppi.Tables(0).Rows(0)(Rig - 1)
            '#### Scrivo i valori nelle colonne 
            For Col = 1 To 8
                ' Dataset columns 0 to 7 map to grid columns 1 to 8, because grid column 0 holds
                ' the group name. For example, Col = 3 reads dataset column 2 into grid column 3
                ' (SLU-GEO). Only the value 1 gives a ticked box; any other value shows unticked.
                If Main.DataSet_archivio_analisi.Tables(0).Rows(Rig - 1)(Col - 1) = 1 Then
                    Me.DataGridView_Analisi_Attive.Item(Col - 1 + 1, Rig - 1).Value = True
                Else
                    Me.DataGridView_Analisi_Attive.Item(Col - 1 + 1, Rig - 1).Value = False
                End If
            Next
        Next
    End Sub
    '###########################################################################################################
    '
    'Procedura per il aggiornamento dei dati dai check della tabella al DATASET
    '
    '###########################################################################################################
    Sub aggiorna_analisi()
        '##### Carico le celle
        For Rig = 1 To Main.DataSet_archivio_analisi.Tables(0).Rows.Count
            '#### Aggiorno i valori nelle colonne 
            For Col = 1 To 8
                ' Grid rows are taken to match the dataset rows one for one, as carica_tabella
                ' built them. Anything other than True, including a cell never set, is stored as
                ' 0.
                If DataGridView_Analisi_Attive.Item(Col - 1 + 1, Rig - 1).Value = True Then
                    Main.DataSet_archivio_analisi.Tables(0).Rows(Rig - 1)(Col - 1) = 1
                Else

                    Main.DataSet_archivio_analisi.Tables(0).Rows(Rig - 1)(Col - 1) = 0
                End If
            Next
        Next
    End Sub

    '###########################################################################################################
    '
    '   Procedura del pulsente XLS
    '
    '###########################################################################################################
    Private Sub ToolStripButton9_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButton9.Click
        Dim ExcelApp As New Excel.Application()
        ExcelApp.Visible = False
        '### Nuovo file
        ExcelApp.Workbooks.Add()
        If ExcelApp Is Nothing Then
            MsgBox("Excel non installato!!", , "Errore")
        Else
            '################################################################################################################
            ' Seleziono Excel
            '################################################################################################################
            Dim Excel_WorkSheet As Excel.Worksheet

            '#### Elimino tutti i fogli tranne uno e lo aggiungo da capo serve solo per eliminare tutti i fogli possibili dentro exce senza errori
            Do Until ExcelApp.Worksheets.Count = 1
                ' Excel will not delete the last sheet, so the loop stops at one.
                ExcelApp.Worksheets.Item(1).Delete()
            Loop

            '#### Ora aggiungo una pagina e ne elimino un'altra (Assurdità del Office)
            ExcelApp.Worksheets.Add()
            ' Adds one sheet and deletes one, so the workbook still has exactly one sheet.
            ExcelApp.Worksheets.Item(1).Delete()

            '### cioè devo impostare il numero di fogli che farò
            Dim n_fogli As Integer
            n_fogli = 1
            ' With n_fogli = 1 and one sheet, no sheets are added here. A larger n_fogli adds the
            ' missing ones.
            If ExcelApp.Worksheets.Count < n_fogli Then
                For k = 1 To (n_fogli - ExcelApp.Worksheets.Count)
                    ExcelApp.Worksheets.Add()
                Next
            End If

            '### DA QUI INIZIO A SCRIVERE NEL FOGLIO 1
            '#### Seleziono la pagina
            ExcelApp.Worksheets.Item(1).Select()
            Excel_WorkSheet = ExcelApp.ActiveSheet

            Dialog_Export_Excel.excel_tabella_analisi(Excel_WorkSheet)



            '###########################################################################################################################
            '
            '   Abilito poi Excel
            '
            '############################################################################################################################
            ExcelApp.DisplayAlerts = False
            ExcelApp.DisplayAlerts = True
            ' Excel is left open and visible for the user, and the workbook is not saved here.
            ExcelApp.Visible = True
        End If
    End Sub

End Class
