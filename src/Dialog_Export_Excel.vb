' Exports the application's load, origin, group, constraint, analysis and combination tables to a
' new Excel workbook through COM interop, one worksheet per ticked item of a three-level tree. The
' tree's tick states live in the i_input_* and i_output_* arrays, where 0 is unticked, 1 is
' partial and 2 is ticked. A click reaches cambia_stato, which toggles one node; carica_immagini
' then redraws the icons, and combinazioni cascades the change to children, recounts parents and
' snapshots every state. Salvaexcel counts the ticked leaves, makes that many sheets, and passes
' each sheet to the excel_tabella_* writer for its leaf. Each writer fills its sheet from a grid
' on another form, after asking that form to load its table.
Option Compare Text
Imports System.Data.OleDb
Imports System.ComponentModel

Public Class Dialog_Export_Excel
    'dichiarazione generale
    Dim filename As String
    Dim ncarichi As Integer
    Dim ngruppi As Integer
    Dim norigini As Integer
    Dim Myconn As OleDbConnection
    Dim da As OleDbDataAdapter
    Dim ds As DataSet
    Dim tables As DataTableCollection
    Dim source1 As New BindingSource()
    Dim APP As Microsoft.Office.Interop.Excel.Application
    Dim workbook As Microsoft.Office.Interop.Excel.Workbook
    Dim worksheet As Microsoft.Office.Interop.Excel.Worksheet

    'variabili df indici:
    'INPUT: attiva combinazione
    Dim i_input_0(1, 2) As Integer  '1 dato 
    ''' <summary>
    ''' Tick states for the input branch of the tree. i_input_0 holds the input root and i_input_1
    ''' holds its five children, in the order Salvaexcel maps to Carichi, Origini, Gruppi, Vincoli
    ''' and Analisi. In each row, column 0 is the current state and column 1 is the snapshot taken
    ''' at the end of the last combinazioni pass.
    ''' </summary>
    Dim i_input_1(5, 2) As Integer  'n carichi  
    'OUTPUT: attiva combinazione tabella (legenda), attiva verifiche (gruppi)
    Dim i_output_0(1, 2) As Integer 'tipo combinazione 
    ''' <summary>
    ''' Tick states for the three output groups, rows 0 to 2. Salvaexcel maps them to the index,
    ''' algebraic and numeric combination sheets. Column 0 is the current state and column 1 is the
    ''' snapshot combinazioni compares against; the output root's own state is held in i_output_0.
    ''' </summary>
    Dim i_output_1(3, 2) As Integer  'gruppi SLU, SQP, SPF, SPC
    ''' <summary>
    ''' Leaf tick states indexed as (group, limit state, column). Groups 0 to 2 and limit states 0
    ''' to 7 are used, and Salvaexcel maps the limit states in order to EQU, STR, GEO, QP, FR, CAR,
    ''' SIS and ECC. Column 0 is the current state and column 1 the snapshot.
    ''' </summary>
    Dim i_output_2(3, 8, 2) As Integer 'giunzioni SLU, SQP, SPF, SPC * tipi stati limite/tipo combinazioni

    ''' <summary>
    ''' Closes the dialog and then runs the export, using the selections currently held in this
    ''' form's arrays.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        Me.Close()
        Call Salvaexcel()
    End Sub

    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        ' A caller that opened the dialog with ShowDialog receives Cancel as the result.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SaveExcel_FileOk(ByVal sender As Object, ByVal e As CancelEventArgs) Handles SaveExcel.FileOk
        ' Keeps the path chosen in the SaveExcel file dialog in the filename field and closes this
        ' form.
        filename = SaveExcel.FileName
        Me.Close()
    End Sub

    Private Sub Dialog_Export_Excel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Creates a hidden Excel instance with one workbook and reduces it to a single sheet. It then
    ''' adds sheets until there is one for every input child and every output leaf whose state is 2,
    ''' and fills them in order: input sheets first, then output leaves group by group. Progress
    ''' goes to Dialog_progressive_bar, and at the end Excel is made visible with the workbook left
    ''' open and unsaved.
    ''' </summary>
    Public Sub Salvaexcel()
        'esportazione in excel
        Dim foglio As Microsoft.Office.Interop.Excel.Worksheet

        Dim controllo As Integer
        Dim percentuale As Integer
        Dim n_fogli As Integer
        Dim ExcelApp As Microsoft.Office.Interop.Excel.Application = Nothing
        ' Without Excel the creation throws, and the check below finds nothing.
        Try
            ExcelApp = New Microsoft.Office.Interop.Excel.Application
            ExcelApp.Visible = False
            ' Adding a workbook gives ExcelApp.Worksheets a target; if the creation or this call
            ' throws a COM error, ExcelApp is reset to Nothing and the user gets the message
            ' below.
            ExcelApp.Workbooks.Add()
        Catch ex As Runtime.InteropServices.COMException
            ExcelApp = Nothing
        End Try
        Dim i_fogli As Integer
        Dim indice_input As Integer
        Dim indice_gruppo As Integer
        Dim indice_stato As Integer

        If ExcelApp Is Nothing Then
            MsgBox("Excel non installato!!", MsgBoxStyle.OkOnly, "Errore")
        Else
            'eliminazionde dei fogli inesistenti
            Do Until ExcelApp.Worksheets.Count = 1
                ' Deletes the first sheet until only one remains. Together with the Add and Delete
                ' that follow, the workbook ends up with a single sheet before any counting
                ' starts.
                ExcelApp.Worksheets(1).Delete()
            Loop
            ExcelApp.Worksheets.Add()
            ExcelApp.Worksheets(1).Delete()
            'avviso maschera attesa
            Dialog_progressive_bar.Show()
            Dialog_progressive_bar.Text = "Generazione tabelle"
            Dialog_progressive_bar.Label1.Text = "0%"
            Dialog_progressive_bar.ProgressBar1.Value = 0
            'calcolo numero di fogli da esportare
            'dati di input
            For indice_input = 1 To 5
                If Me.i_input_1(indice_input - 1, 0) = 2 Then
                    n_fogli = n_fogli + 1
                End If
            Next indice_input
            ' Adds one sheet for each ticked leaf of the three output groups. Group-level states
            ' are not counted, so a ticked group with no ticked leaves produces no sheet.
            For indice_gruppo = 1 To 3
                For indice_stato = 1 To 8
                    If Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0) = 2 Then
                        n_fogli = n_fogli + 1
                    End If
                Next indice_stato
            Next indice_gruppo
            'aggiunta fogli mancanti
            If ExcelApp.Worksheets.Count < n_fogli Then
                ' Adds the missing sheets. For example, with n_fogli = 4 and one sheet present,
                ' the loop runs 4 - 1 = 3 times. When n_fogli is 0 nothing is added and the loops
                ' below write nothing.
                For i_fogli = 1 To n_fogli - ExcelApp.Worksheets.Count
                    ExcelApp.Worksheets.Add()
                Next i_fogli
            End If
            'scrittura fogli di input
            For indice_input = 1 To 5
                ' controllo is the running sheet number, shared by the input loop and the output
                ' loop. Each ticked entry takes the next sheet in workbook order, so both loops
                ' must test exactly the same conditions as the counting loops above.
                If Me.i_input_1(indice_input - 1, 0) = 2 Then
                    controllo = controllo + 1
                    ' Selecting the sheet makes it the active sheet, which is then read back as
                    ' the worksheet passed to the writer.
                    ExcelApp.Worksheets(controllo).Select()
                    foglio = ExcelApp.ActiveSheet
                    'in base al tipo di tabella va chiamata la relativa funzione
                    If indice_input = 1 Then
                        'Carichi
                        Call excel_tabella_carichi(foglio)
                    ElseIf indice_input = 2 Then
                        'Origini
                        Call excel_tabella_origini(foglio)
                    ElseIf indice_input = 3 Then
                        'Gruppi
                        Call excel_tabella_gruppi(foglio)
                    ElseIf indice_input = 4 Then
                        'Vincoli
                        Call excel_tabella_vincoli(foglio)
                    ElseIf indice_input = 5 Then
                        'Analisi
                        Call excel_tabella_analisi(foglio)
                    End If
                    'avanzamento
                    percentuale = (controllo * 10000) / n_fogli
                    ' The percentage is kept as hundredths in an Integer. For example, with
                    ' controllo = 1 and n_fogli = 3, 10000 / 3 = 3333.33 is stored as 3333, and
                    ' the label shows 33.33%. The division by n_fogli only runs after a sheet has
                    ' been counted, so n_fogli is at least 1 here.
                    Dialog_progressive_bar.Label1.Text = percentuale / 100 & "%"
                    ' The bar takes whole percents. The same example gives 100 / 3 = 33.33, which
                    ' is converted to 33. The last sheet always gives 100.
                    Dialog_progressive_bar.ProgressBar1.Value = (controllo * 100) / n_fogli
                End If
            Next indice_input
            'scrittura fogli di output
            For indice_gruppo = 1 To 3
                For indice_stato = 1 To 8
                    ' The output loop walks groups and leaves in the same order as the counting
                    ' loop, so the sheet number stays in step with the count.
                    If Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0) = 2 Then
                        controllo = controllo + 1
                        ExcelApp.Worksheets(controllo).Select()
                        foglio = ExcelApp.ActiveSheet
                        'in base al tipo di tabella va chiamata la relativa funzione
                        If indice_gruppo = 1 Then
                            'indici di combinazione
                            If indice_stato = 1 Then
                                ' The grid and suffix chosen for each indice_stato must follow
                                ' the order of the limit-state nodes in the tree.
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_EQU, "indici_EQU")
                            ElseIf indice_stato = 2 Then
                                ' Each limit state passes its own combination grid from
                                ' Dialog_Combinazioni and a suffix. The writer prefixes the
                                ' suffix, so this sheet is named "Indici_indici_STR".
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_STR, "indici_STR")
                            ElseIf indice_stato = 3 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_GEO, "indici_GEO")
                            ElseIf indice_stato = 4 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_QP, "indici_QP")
                            ElseIf indice_stato = 5 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_FR, "indici_FR")
                            ElseIf indice_stato = 6 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_CAR, "indici_CAR")
                            ElseIf indice_stato = 7 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_SIS, "indici_SIS")
                            ElseIf indice_stato = 8 Then
                                Call excel_tabella_indici(foglio, Dialog_Combinazioni.DataGridView_COMB_ECC, "indici_ECC")
                            End If
                        ElseIf indice_gruppo = 2 Then
                            'Combinazioni algebriche
                            If indice_stato = 1 Then
                                ' Group 2 exports the same eight grids through
                                ' excel_tabella_algebriche, which prepares them with its own
                                ' routine before reading them. This sheet is named
                                ' "Algebriche_alg_EQU".
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_EQU, "alg_EQU")
                            ElseIf indice_stato = 2 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_STR, "alg_STR")
                            ElseIf indice_stato = 3 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_GEO, "alg_GEO")
                            ElseIf indice_stato = 4 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_QP, "alg_QP")
                            ElseIf indice_stato = 5 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_FR, "alg_FR")
                            ElseIf indice_stato = 6 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_CAR, "alg_CAR")
                            ElseIf indice_stato = 7 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_SIS, "alg_SIS")
                            ElseIf indice_stato = 8 Then
                                Call excel_tabella_algebriche(foglio, Dialog_Combinazioni.DataGridView_COMB_ECC, "alg_ECC")
                            End If
                        ElseIf indice_gruppo = 3 Then
                            'Combinazoni numeriche
                            If indice_stato = 1 Then
                                ' Group 3 exports the same eight grids through
                                ' excel_tabella_numeriche, with sheet names such as
                                ' "Numeriche_comb_EQU".
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_EQU, "comb_EQU")
                            ElseIf indice_stato = 2 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_STR, "comb_STR")
                            ElseIf indice_stato = 3 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_GEO, "comb_GEO")
                            ElseIf indice_stato = 4 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_QP, "comb_QP")
                            ElseIf indice_stato = 5 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_FR, "comb_FR")
                            ElseIf indice_stato = 6 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_CAR, "comb_CAR")
                            ElseIf indice_stato = 7 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_SIS, "comb_SIS")
                            ElseIf indice_stato = 8 Then
                                Call excel_tabella_numeriche(foglio, Dialog_Combinazioni.DataGridView_COMB_ECC, "comb_ECC")
                            End If
                        End If
                        'avanzamento
                        percentuale = (controllo * 10000) / n_fogli
                        Dialog_progressive_bar.Label1.Text = percentuale / 100 & "%"
                        Dialog_progressive_bar.ProgressBar1.Value = (controllo * 100) / n_fogli
                    End If
                Next indice_stato
            Next indice_gruppo
            ' No file is saved here. Making Excel visible hands the open workbook to the user.
            Dialog_progressive_bar.Close()
            ExcelApp.DisplayAlerts = False
            ExcelApp.DisplayAlerts = True
            ExcelApp.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' Writes the load table. Row 1 holds the grid's column headers and each grid row follows from
    ''' row 2. When the load archive is empty the method shows a message and returns, and the sheet
    ''' keeps its default name.
    ''' </summary>
    Public Sub excel_tabella_carichi(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet)
        'controlla dimensioni
        If Main.DataSet_archivio_carichi.Tables(0).Rows.Count = 0 Then
            MsgBox("Nessun carico definito", MsgBoxStyle.OkOnly, "Errore")
            Exit Sub
        End If
        'imposta nome del foglio
        foglio.Name = "Carichi"
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Dialog_Load.carica_tabella()

        Dim n_ele As Integer
        ' The sizes are read after Dialog_Load.carica_tabella, so they describe the grid as that
        ' call leaves it.
        n_ele = Dialog_Load.DataGridView_carichi.Rows.Count
        Dim n_col As Integer
        n_col = Dialog_Load.DataGridView_carichi.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        For i_col = 1 To n_col
            ' Grid columns are zero-based and sheet cells one-based. Sheet column i_col therefore
            ' takes grid column i_col - 1.
            foglio.Cells(1, i_col) = Dialog_Load.DataGridView_carichi.Columns(i_col - 1).HeaderText
        Next i_col
        'scrittura del valore della tabella sul foglio
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                ' Grid row i_riga - 1 goes to sheet row 1 + i_riga, below the single header row.
                foglio.Cells(1 + i_riga, i_col) = Dialog_Load.DataGridView_carichi.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Cells(1, i_col).font.bold = True
            foglio.Cells(1, i_col).HorizontalAlignment = 3  'xlCenter
            foglio.Cells(1, i_col).VerticalAlignment = 2  'xlTop
            ' AutoFit sizes each column to its contents, and the width is then raised to at least
            ' 5 so narrow columns stay readable.
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 5 Then
                foglio.Columns(i_col).ColumnWidth = 5
            End If
            foglio.Cells(1, i_col).interior.color = RGB(219, 229, 241)
            foglio.Cells(1, i_col).borders.linestyle = 1
            foglio.Cells(1, i_col).borders(4).linestyle = 9
        Next i_col
        'bordi del foglio
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allineamento
                If i_col = 1 Then
                    foglio.Cells(1 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(1 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(1 + i_riga, i_col).borders.linestyle = 1
                ElseIf i_col < 9 Then 'ultimo colonna vincoli vuota
                    ' Columns 2 to 8 of the data rows get alignment 1. Column 1 and columns 9
                    ' onward are centered in the other branches.
                    foglio.Cells(1 + i_riga, i_col).HorizontalAlignment = 1  'right
                    foglio.Cells(1 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(1 + i_riga, i_col).borders.linestyle = 1
                Else
                    ' Columns from 9 onward, like column 1, are centered. All data cells get a
                    ' line style 1 border whatever their column.
                    foglio.Cells(1 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(1 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(1 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Writes the origin table under a two-row header. "CARICHI" is merged down column 1, and
    ''' "ORIGINI" is merged across row 1 over the origin columns, with the origin names in row 2.
    ''' Data starts in row 3.
    ''' </summary>
    Public Sub excel_tabella_origini(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet)
        'controllo dimensioni
        If Main.DataSet_archivio_origine.Tables(0).Columns.Count = 0 Then
            ' The guard tests the column count of the origin archive, not its rows. The label loop
            ' below also reads row 0 of that table, so the table needs at least one row as well.
            MsgBox("Nessuna origine definita", MsgBoxStyle.OkOnly, "Errore")
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Origini"
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Dialog_origini.carica_tabella()

        Dim n_ele As Integer
        n_ele = Dialog_origini.DataGridView_origini.Rows.Count
        Dim n_col As Integer
        n_col = Dialog_origini.DataGridView_origini.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "CARICHI"
        foglio.Cells(1, 2) = "ORIGINI"
        ' Bold, alignment, fill and borders are applied to the whole two-row header block, from
        ' column 1 to n_col.
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        With foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4)
            .LineStyle = 1
        End With
        With foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4)
            .LineStyle = 9
        End With
        ' Column 1 is merged over rows 1 and 2, and row 1 is merged from column 2 to n_col, so
        ' each header label spans its area.
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(1, n_col)).Merge()
        For i_col = 2 To n_col
            ' Origin names come from the first data row of the archive table, offset by two. For
            ' example, with n_col = 4, sheet columns 2 to 4 take items 0 to 2, so that row must
            ' hold at least n_col - 1 items.
            foglio.Cells(2, i_col) = Main.DataSet_archivio_origine.Tables(0).Rows(0).Item(i_col - 2)
        Next i_col
        'scrittura del valore della tabella sul foglio
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                ' Data rows start at sheet row 3, below the two header rows.
                foglio.Cells(2 + i_riga, i_col) = Dialog_origini.DataGridView_origini.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            ' Columns are auto-fitted and then widened to at least 10.
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allineamento
                If i_col = 1 Then
                    ' The first column, which holds the row labels, gets alignment 1, and the
                    ' value columns are centered.
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Writes the group table with the same two-row layout as excel_tabella_origini. "CARICHI" is
    ''' merged down column 1 and "GRUPPI" across row 1, with group names in row 2 and data from row
    ''' 3.
    ''' </summary>
    Public Sub excel_tabella_gruppi(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet)
        'controllo dimensioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count = 0 Then
            MsgBox("Nessun gruppo definito", MsgBoxStyle.OkOnly, "Errore")
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Gruppi"
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Dialog_gruppi.carica_tabella()

        Dim n_ele As Integer
        n_ele = Dialog_gruppi.DataGridView_gruppi.Rows.Count
        Dim n_col As Integer
        n_col = Dialog_gruppi.DataGridView_gruppi.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "CARICHI"
        foglio.Cells(1, 2) = "GRUPPI"
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 1
        foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4).LineStyle = 9  ' xlContinuous= 1,  xlDouble = 9
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(1, n_col)).Merge()
        For i_col = 2 To n_col
            ' Group names come from row 0 of the group archive table, with sheet column i_col
            ' taking item i_col - 2.
            foglio.Cells(2, i_col) = Main.DataSet_archivio_gruppi.Tables(0).Rows(0).Item(i_col - 2)
        Next i_col
        'scrittura del valore della tabella sul foglio
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                ' The grid is copied whole, including its first column, from sheet row 3 onward.
                foglio.Cells(2 + i_riga, i_col) = Dialog_gruppi.DataGridView_gruppi.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allineamento
                If i_col = 1 Then
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Writes the constraint table as a grid with the names in grid column 0 along both the top row
    ''' and the first column. When the load archive has no rows the method returns without a
    ''' message, and the sheet keeps its default name.
    ''' </summary>
    Public Sub excel_tabella_vincoli(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet)
        'controllo dimensioni
        If Main.DataSet_archivio_carichi.Tables(0).Rows.Count = 0 Then
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Vincoli"
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Dialog_vincoli.carica_tabella()

        Dim n_ele As Integer
        n_ele = Dialog_vincoli.DataGridView_vincoli.Rows.Count
        Dim n_col As Integer
        n_col = Dialog_vincoli.DataGridView_vincoli.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        foglio.Cells(1, 1) = "CARICHI"
        ' Only row 1, from column 1 to n_col, gets the header formatting, because this sheet has a
        ' single header row.
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 9  ' xlContinuous= 1,  xlDouble = 9
        'due righe di intestazione in quanto parte con due carichi orizzontali
        For i_col = 1 To n_ele
            ' Each grid row's first value is written twice. It goes to row 1 as a column label and
            ' to column 1 as a row label, so grid row 0 appears at both cell (1,2) and cell (2,1).
            foglio.Cells(1, i_col + 1) = Dialog_vincoli.DataGridView_vincoli.Item(0, i_col - 1).Value
            foglio.Cells(i_col + 1, 1) = Dialog_vincoli.DataGridView_vincoli.Item(0, i_col - 1).Value
        Next i_col
        'scrittura del valore della tabella sul foglio
        For i_riga = 1 To n_ele
            For i_col = 2 To n_col
                ' Grid columns 1 to n_col - 1 fill sheet columns 2 to n_col. Sheet column 1 keeps
                ' the row labels written above.
                foglio.Cells(1 + i_riga, i_col) = Dialog_vincoli.DataGridView_vincoli.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allineamento
                If i_col = 1 Then
                    foglio.Cells(1 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(1 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(1 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(1 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(1 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(1 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Writes the analysis table. "GRUPPI" is merged down column 1 and "ANALISI" across row 1, with
    ''' grid column headers in row 2, row labels in column 1, and an "X" wherever a grid cell is
    ''' True.
    ''' </summary>
    Public Sub excel_tabella_analisi(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet)
        'controllo dimensioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count = 0 Then
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Analisi"
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Dialog_Analisi.carica_tabella()

        Dim n_ele As Integer
        n_ele = Dialog_Analisi.DataGridView_Analisi_Attive.Rows.Count
        Dim n_col As Integer
        n_col = Dialog_Analisi.DataGridView_Analisi_Attive.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "GRUPPI"
        foglio.Cells(1, 2) = "ANALISI"
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 1
        foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4).LineStyle = 9  ' xlContinuous= 1,  xlDouble = 9
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(1, n_col)).Merge()
        'la prima colonna è la carta vuota delle origini
        For i_col = 2 To n_col
            ' Row 2 takes the grid's own column headers, starting at grid column 1. Grid column 0
            ' holds the row labels and is written separately below.
            foglio.Cells(2, i_col) = Dialog_Analisi.DataGridView_Analisi_Attive.Columns(i_col - 1).HeaderText
        Next i_col
        For i_riga = 1 To n_ele
            ' Each grid row's first cell becomes its label in sheet column 1, from row 3 down.
            foglio.Cells(2 + i_riga, 1) = Dialog_Analisi.DataGridView_Analisi_Attive.Item(0, i_riga - 1).Value
        Next i_riga
        'scrittura del valore della tabella sul foglio
        For i_riga = 1 To n_ele
            For i_col = 2 To n_col
                ' Only cells whose value compares equal to True receive "X". All other cells are
                ' left blank, so the sheet shows a tick pattern rather than the raw values.
                If Dialog_Analisi.DataGridView_Analisi_Attive.Item(i_col - 1, i_riga - 1).Value = True Then
                    foglio.Cells(2 + i_riga, i_col) = "X"
                End If
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                If i_col = 1 Then
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Writes one limit state's combination grid under a header with three merged two-row columns
    ''' and a "CARICHI" band over the load columns. The sheet is named "Indici_" followed by the
    ''' suffix, and the grid is prepared by Tabella_base_combinazione before it is read.
    ''' </summary>
    Public Sub excel_tabella_indici(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet, ByVal dialog_comb As DataGridView, ByVal suffisso As String)
        'controllo dimensioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count = 0 Then
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Indici_" & suffisso
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Call Tabella_base_combinazione()

        ' The grid is sized only after the preparation call, so the counts reflect what that call
        ' put in dialog_comb.
        Dim n_ele As Integer
        n_ele = dialog_comb.Rows.Count
        Dim n_col As Integer
        n_col = dialog_comb.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "COMBINAZIONI"
        foglio.Cells(1, 2) = "GRUPPO"
        foglio.Cells(1, 3) = "ORIGINE/CARICO PRINCIPALE"
        foglio.Cells(1, 4) = "CARICHI"
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 1
        foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4).LineStyle = 9  ' xlContinuous= 1,  xlDouble = 9
        ' Columns 1 to 3 are each merged over rows 1 and 2. Row 1 is merged from column 4 to n_col
        ' under "CARICHI".
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(2, 2)).Merge()
        foglio.Range(foglio.Cells(1, 3), foglio.Cells(2, 3)).Merge()
        foglio.Range(foglio.Cells(1, 4), foglio.Cells(1, n_col)).Merge()
        'la prima colonna è la carta vuota delle origini
        For i_col = 4 To n_col
            ' Load names are taken in archive order, one per column from column 4. For example,
            ' with n_col = 7, columns 4 to 7 take rows 0 to 3 of the load table, so it needs at
            ' least n_col - 3 rows.
            foglio.Cells(2, i_col) = Main.DataSet_archivio_carichi.Tables(0).Rows(i_col - 4).Item(0)
        Next i_col
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                ' Every grid column, including the first three, is copied from sheet row 3 onward.
                ' The row-2 load names therefore line up with grid columns 3 onward.
                foglio.Cells(2 + i_riga, i_col) = dialog_comb.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                If i_col = 1 Then
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Same layout as excel_tabella_indici, but the grid is prepared by
    ''' Tabella_simboli_combinazione and the sheet is named "Algebriche_" followed by the suffix.
    ''' </summary>
    Public Sub excel_tabella_algebriche(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet, ByVal dialog_comb As DataGridView, ByVal suffisso As String)
        'controllo dimensioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count = 0 Then
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Algebriche_" & suffisso
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Call Tabella_simboli_combinazione()
        Dim n_ele As Integer
        n_ele = dialog_comb.Rows.Count
        Dim n_col As Integer
        n_col = dialog_comb.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "COMBINAZIONI"
        foglio.Cells(1, 2) = "GRUPPO"
        foglio.Cells(1, 3) = "ORIGINE/CARICO PRINCIPALE"
        foglio.Cells(1, 4) = "CARICHI"
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 1
        foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4).LineStyle = 9
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(2, 2)).Merge()
        foglio.Range(foglio.Cells(1, 3), foglio.Cells(2, 3)).Merge()
        foglio.Range(foglio.Cells(1, 4), foglio.Cells(1, n_col)).Merge()
        'la prima colonna è la carta vuota delle origini
        For i_col = 4 To n_col
            ' As in excel_tabella_indici, sheet column i_col takes the name in load row i_col - 4.
            foglio.Cells(2, i_col) = Main.DataSet_archivio_carichi.Tables(0).Rows(i_col - 4).Item(0)
        Next i_col
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                foglio.Cells(2 + i_riga, i_col) = dialog_comb.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allienaento
                If i_col = 1 Then
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1 'xlContinuous= 1,  xlDouble = 9
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    ''' <summary>
    ''' Same layout as excel_tabella_indici, but the grid is prepared by Tabella_valori_combinazione
    ''' and the sheet is named "Numeriche_" followed by the suffix.
    ''' </summary>
    Public Sub excel_tabella_numeriche(ByVal foglio As Microsoft.Office.Interop.Excel.Worksheet, ByVal dialog_comb As DataGridView, ByVal suffisso As String)
        'controllo dimensioni
        If Main.DataSet_archivio_gruppi.Tables(0).Columns.Count = 0 Then
            Exit Sub
        End If
        'imposta nome foglio
        foglio.Name = "Numeriche_" & suffisso
        'seleziono il foglio
        foglio.Select()
        'carico la tabella
        Call Tabella_valori_combinazione()

        Dim n_ele As Integer
        n_ele = dialog_comb.Rows.Count
        Dim n_col As Integer
        n_col = dialog_comb.Columns.Count
        'scrittura tabella su foglio
        'intestazione colonna
        'due righe di intestazione in quanto parte con due carichi orizzontali
        foglio.Cells(1, 1) = "COMBINAZIONI"
        foglio.Cells(1, 2) = "GRUPPO"
        foglio.Cells(1, 3) = "ORIGINE/CARICO PRINCIPALE"
        foglio.Cells(1, 4) = "CARICHI"
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).font.bold = True
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).HorizontalAlignment = 3  'center
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).VerticalAlignment = 2  'top
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Interior.Color = RGB(219, 229, 241)
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, n_col)).Borders.linestyle = 1
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(1, n_col)).Borders(4).LineStyle = 1
        foglio.Range(foglio.Cells(2, 1), foglio.Cells(2, n_col)).Borders(4).LineStyle = 9
        foglio.Range(foglio.Cells(1, 1), foglio.Cells(2, 1)).Merge()
        foglio.Range(foglio.Cells(1, 2), foglio.Cells(2, 2)).Merge()
        foglio.Range(foglio.Cells(1, 3), foglio.Cells(2, 3)).Merge()
        foglio.Range(foglio.Cells(1, 4), foglio.Cells(1, n_col)).Merge()
        'la prima colonna è la carta vuota delle origini
        For i_col = 4 To n_col
            ' Load names fill row 2 from column 4, one load table row per column.
            foglio.Cells(2, i_col) = Main.DataSet_archivio_carichi.Tables(0).Rows(i_col - 4).Item(0)
        Next i_col
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                foglio.Cells(2 + i_riga, i_col) = dialog_comb.Item(i_col - 1, i_riga - 1).Value
            Next i_col
        Next i_riga
        'intestazione
        For i_col = 1 To n_col
            foglio.Columns(i_col).AutoFit()
            If foglio.Columns(i_col).ColumnWidth < 10 Then
                foglio.Columns(i_col).ColumnWidth = 10
            End If
        Next i_col
        'bordi 
        For i_riga = 1 To n_ele
            For i_col = 1 To n_col
                'allienaento
                If i_col = 1 Then
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 1  'left
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                Else
                    foglio.Cells(2 + i_riga, i_col).HorizontalAlignment = 3  'center
                    foglio.Cells(2 + i_riga, i_col).VerticalAlignment = 2  'top
                    'bordi
                    foglio.Cells(2 + i_riga, i_col).borders.linestyle = 1
                End If
            Next i_col
        Next i_riga
    End Sub

    'FUNZIONI PER SELEZIONE 
    'Selezione lista immagini
    Public Sub CheckBox_All_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CheckBox_All.CheckedChanged
        ' Sets every node to 2 when the box is checked, or to 0 when it is cleared, and then
        ' redraws the icons. combinazioni is not called here.
        Dim indice_input As Integer
        Dim indice_gruppo As Integer
        Dim indice_stato As Integer
        If CheckBox_All.Checked Then
            'seleziona tutto
            '1 livello
            i_input_0(0, 0) = 2
            ' Column 1 is set equal to column 0 everywhere. A later combinazioni pass therefore
            ' sees no pending tick or untick from this bulk change and does not cascade again.
            i_input_0(0, 1) = 2
            i_output_0(0, 0) = 2
            i_output_0(0, 1) = 2
            '2 livello
            For indice_input = 1 To 5
                Me.i_input_1(indice_input - 1, 0) = 2
                Me.i_input_1(indice_input - 1, 1) = 2
            Next indice_input
            For indice_gruppo = 1 To 3
                Me.i_output_1(indice_gruppo - 1, 0) = 2
                Me.i_output_1(indice_gruppo - 1, 1) = 2
            Next indice_gruppo
            '3 livello
            For indice_gruppo = 1 To 3
                For indice_stato = 1 To 8
                    Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0) = 2
                    Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 1) = 2
                Next indice_stato
            Next indice_gruppo
        ElseIf Not CheckBox_All.Checked Then
            'deseleziona tutto
            '1 livello
            i_input_0(0, 0) = 0
            i_input_0(0, 1) = 0
            i_output_0(0, 0) = 0
            i_output_0(0, 1) = 0
            '2 livello
            For indice_input = 1 To 5
                Me.i_input_1(indice_input - 1, 0) = 0
                Me.i_input_1(indice_input - 1, 1) = 0
            Next indice_input
            For indice_gruppo = 1 To 3
                Me.i_output_1(indice_gruppo - 1, 0) = 0
                Me.i_output_1(indice_gruppo - 1, 1) = 0
            Next indice_gruppo
            '3 livello
            For indice_gruppo = 1 To 3
                For indice_stato = 1 To 8
                    Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0) = 0
                    Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 1) = 0
                Next indice_stato
            Next indice_gruppo
        End If
        'carica immagini
        Call carica_immagini()
    End Sub

    'Modifica stato della lista immagini
    Private Sub TreeView1_NodeMouseClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeNodeMouseClickEventArgs) Handles TreeView1.NodeMouseClick
        ' Turns the clicked node and the selected node into path codes and toggles the node only
        ' when the codes match, that is, when the click lands on the node that is already
        ' selected.
        Dim current_node As Integer
        Dim select_node As Integer

        If e.Node.Level = 0 Then
            ' Codes are hundreds for the root, tens for the child and units for the leaf, each
            ' index plus one. For example, root 1, group 1 and leaf 2 give 200 + 20 + 3 = 223.
            ' Each child index stays below 9, so codes do not overlap.
            current_node = (e.Node.Index + 1) * 100
        ElseIf e.Node.Level = 1 Then
            current_node = (e.Node.Index + 1) * 10 + (e.Node.Parent.Index + 1) * 100
        ElseIf e.Node.Level = 2 Then
            current_node = e.Node.Index + 1 + (e.Node.Parent.Index + 1) * 10 + (e.Node.Parent.Parent.Index + 1) * 100
        End If

        ' With no selected node, select_node stays 0. Every node code is at least 100, so nothing
        ' is toggled.
        If Me.TreeView1.SelectedNode Is Nothing Then

        ElseIf Me.TreeView1.SelectedNode.Level = 0 Then
            select_node = (Me.TreeView1.SelectedNode.Index + 1) * 100
        ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
            select_node = (Me.TreeView1.SelectedNode.Index + 1) * 10 + (Me.TreeView1.SelectedNode.Parent.Index + 1) * 100
        ElseIf Me.TreeView1.SelectedNode.Level = 2 Then
            select_node = Me.TreeView1.SelectedNode.Index + 1 + (Me.TreeView1.SelectedNode.Parent.Index + 1) * 10 + (Me.TreeView1.SelectedNode.Parent.Parent.Index + 1) * 100
        End If

        ' The toggle passes the path indexes down to cambia_stato, with 0 for levels the node does
        ' not have.
        If current_node = select_node Then
            If Me.TreeView1.SelectedNode.Level = 0 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Index, 0, 0)
            ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Parent.Index, Me.TreeView1.SelectedNode.Index, 0)
            ElseIf Me.TreeView1.SelectedNode.Level = 2 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Parent.Parent.Index, Me.TreeView1.SelectedNode.Parent.Index, Me.TreeView1.SelectedNode.Index)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Toggles the node that has just been selected, using the same code comparison as
    ''' NodeMouseClick before calling cambia_stato.
    ''' </summary>
    Private Sub TreeView1_AfterSelect(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TreeView1.AfterSelect
        Dim current_node As Integer
        Dim select_node As Integer
        If e.Node.Level = 0 Then
            current_node = (e.Node.Index + 1) * 100
        ElseIf e.Node.Level = 1 Then
            current_node = (e.Node.Index + 1) * 10 + (e.Node.Parent.Index + 1) * 100
        ElseIf e.Node.Level = 2 Then
            ' Here the leaf index is added without the plus one. For example, root 1, group 1 and
            ' leaf 2 give 200 + 20 + 2 = 222. The selected node's code below uses the same
            ' formula, so the comparison is made on like terms.
            current_node = e.Node.Index + (e.Node.Parent.Index + 1) * 10 + (e.Node.Parent.Parent.Index + 1) * 100
        End If

        If Me.TreeView1.SelectedNode Is Nothing Then

        ElseIf Me.TreeView1.SelectedNode.Level = 0 Then
            select_node = (Me.TreeView1.SelectedNode.Index + 1) * 100
        ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
            select_node = (Me.TreeView1.SelectedNode.Index + 1) * 10 + (Me.TreeView1.SelectedNode.Parent.Index + 1) * 100
        ElseIf Me.TreeView1.SelectedNode.Level = 2 Then
            select_node = Me.TreeView1.SelectedNode.Index + (Me.TreeView1.SelectedNode.Parent.Index + 1) * 10 + (Me.TreeView1.SelectedNode.Parent.Parent.Index + 1) * 100
        End If
        If current_node = select_node Then
            'cambia stato non disabilitati
            If Me.TreeView1.SelectedNode.Level = 0 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Index, 0, 0)
            ElseIf Me.TreeView1.SelectedNode.Level = 1 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Parent.Index, Me.TreeView1.SelectedNode.Index, 0)
            ElseIf Me.TreeView1.SelectedNode.Level = 2 Then
                Call cambia_stato(Me.TreeView1.SelectedNode.Level, Me.TreeView1.SelectedNode.Parent.Parent.Index, Me.TreeView1.SelectedNode.Parent.Index, Me.TreeView1.SelectedNode.Index)
            End If
        End If
    End Sub

    'FUNZIONI full
    'cambia stato 
    Public Sub cambia_stato(ByVal livello As Integer, ByVal nodo_0 As Integer, ByVal nodo_1 As Integer, ByVal nodo_2 As Integer)
        'input:
        ' - livello
        ' - nodo_0
        ' - nodo_1
        ' - nodo_2
        ' output:
        'legenda

        If livello = 0 Then
            'da cosa cambio punto
            If nodo_0 = 0 Then
                'DATI INPUT
                '1 livello
                If Me.i_input_0(0, 0) = 0 Then
                    ' Each toggle maps 0 to 2 and maps both 1 and 2 to 0. A partial node is
                    ' therefore cleared by one click, and combinazioni then cascades that clearing
                    ' to its children.
                    Me.i_input_0(0, 0) = 2
                ElseIf Me.i_input_0(0, 0) = 1 Then
                    Me.i_input_0(0, 0) = 0
                ElseIf Me.i_input_0(0, 0) = 2 Then
                    Me.i_input_0(0, 0) = 0
                End If
            ElseIf nodo_0 = 1 Then
                'DATI OUTPUT 
                'nodo-0
                If Me.i_output_0(0, 0) = 0 Then
                    Me.i_output_0(0, 0) = 2
                ElseIf Me.i_output_0(0, 0) = 1 Then
                    Me.i_output_0(0, 0) = 0
                ElseIf Me.i_output_0(0, 0) = 2 Then
                    Me.i_output_0(0, 0) = 0
                End If
            End If
        ElseIf livello = 1 Then
            ' At level 1, nodo_1 is the child index. Under root 0 it selects one of the five input
            ' tables, and under root 1 one of the three output groups.
            If nodo_0 = 0 Then
                'cambia stato dei selezionati
                If Me.i_input_1(nodo_1, 0) = 0 Then
                    Me.i_input_1(nodo_1, 0) = 2
                ElseIf Me.i_input_1(nodo_1, 0) = 1 Then
                    Me.i_input_1(nodo_1, 0) = 0
                ElseIf Me.i_input_1(nodo_1, 0) = 2 Then
                    Me.i_input_1(nodo_1, 0) = 0
                End If
            ElseIf nodo_0 = 1 Then
                If Me.i_output_1(nodo_1, 0) = 0 Then
                    Me.i_output_1(nodo_1, 0) = 2
                ElseIf Me.i_output_1(nodo_1, 0) = 1 Then
                    Me.i_output_1(nodo_1, 0) = 0
                ElseIf Me.i_output_1(nodo_1, 0) = 2 Then
                    Me.i_output_1(nodo_1, 0) = 0
                End If
            End If
        ElseIf livello = 2 Then
            ' Level 2 is handled only under the output root. With nodo_0 = 0 no state changes, but
            ' the icons are still redrawn and combinazioni still runs.
            If nodo_0 = 0 Then
            ElseIf nodo_0 = 1 Then
                ' The leaf is addressed as (group nodo_1, limit state nodo_2), and only its
                ' current-state column 0 changes here.
                If Me.i_output_2(nodo_1, nodo_2, 0) = 0 Then
                    Me.i_output_2(nodo_1, nodo_2, 0) = 2
                ElseIf Me.i_output_2(nodo_1, nodo_2, 0) = 1 Then
                    Me.i_output_2(nodo_1, nodo_2, 0) = 0
                ElseIf Me.i_output_2(nodo_1, nodo_2, 0) = 2 Then
                    Me.i_output_2(nodo_1, nodo_2, 0) = 0
                End If
            End If
        End If
        'carica immagini
        Call carica_immagini()

        'sistema combinazioni
        Call combinazioni(livello, nodo_0, nodo_1, nodo_2)
    End Sub

    ''' <summary>
    ''' Propagates a change across tree levels. Parents cascade down when ticked or unticked, counts
    ''' from the children roll up to the parents, and then all current states are snapshotted into
    ''' column 1.
    ''' </summary>
    Public Sub combinazioni(ByVal livello As Integer, ByVal nodo_0 As Integer, ByVal nodo_1 As Integer, ByVal nodo_2 As Integer)
        'blocco variabili
        Dim i As Integer
        Dim j As Integer
        Dim g As Integer
        Dim n_sel As Integer ' numero selezionati
        Dim n_sel_tipo(3) As Integer 'conto degli stati all'interno di una combinazione (num riga + 3) 0:non selezionato 1:semi-selezionato 2:selezionato
        'inizializzazione variabili
        g = 0 'totale selezionati carichi
        n_sel = 0 'totale selezonati
        n_sel_tipo(0) = 0 'SLU
        n_sel_tipo(1) = 0  'SQP
        n_sel_tipo(2) = 0  'SPF
        'sistema combinazioni
        If livello = 0 Then
            '1 livello
            'blocco carichi
            If Me.i_input_0(0, 0) = 0 Then
                ' A parent cascades to its children only when it has been ticked (0 to 2) or
                ' unticked (1 or 2 to 0) since the last pass. The change is found by comparing
                ' column 0 with the snapshot in column 1. A click on a partial parent (state 1)
                ' sets it to 0 through cambia_stato and unticks its children too.
                If Me.i_input_0(0, 1) <> 0 Then
                    For i = 1 To 5
                        Me.i_input_1(i - 1, 0) = 0
                    Next i
                End If
            ElseIf Me.i_input_0(0, 0) = 2 Then
                If Me.i_input_0(0, 1) = 0 Then
                    For i = 1 To 5
                        Me.i_input_1(i - 1, 0) = 2
                    Next i
                End If
            End If

            '2 livello
            'blocco combinazione
            If Me.i_output_0(0, 0) = 0 Then
                ' An unticked output root clears all three groups and all 24 leaves. A newly
                ' ticked root sets them all to 2.
                If Me.i_output_0(0, 1) <> 0 Then
                    For i = 1 To 3
                        Me.i_output_1(i - 1, 0) = 0
                        'blocco Giunzioni
                        For j = 1 To 8
                            Me.i_output_2(i - 1, j - 1, 0) = 0
                        Next j
                    Next i
                End If
            ElseIf Me.i_output_0(0, 0) = 2 Then
                If Me.i_output_0(0, 1) = 0 Then
                    For i = 1 To 3
                        Me.i_output_1(i - 1, 0) = 2
                        'blocco Giunzioni
                        For j = 1 To 8
                            Me.i_output_2(i - 1, j - 1, 0) = 2
                        Next j
                    Next i
                End If
            End If

            '3 livello
            '4 livello
        ElseIf livello = 1 Then
            '1 livello
            'blocco carichi
            For i = 1 To 5
                ' Each input child is 0 or 2, so g ranges from 0 to 10. For example, two of five
                ' ticked gives g = 4, and the input root becomes partial (1). g = 10 means all
                ' five are ticked.
                g = g + Me.i_input_1(i - 1, 0)
            Next i

            'blocco carichi
            If g = 0 Then
                Me.i_input_0(0, 0) = 0
            ElseIf g = 10 Then
                Me.i_input_0(0, 0) = 2
            Else
                Me.i_input_0(0, 0) = 1
            End If

            '2 livello
            'blocco combinazione
            'numberi stati selezionati
            For i = 1 To 3
                ' Group states are 0, 1 or 2, so n_sel = 6 only when all three are ticked. For
                ' example, states 2, 1 and 0 sum to 3, which makes the output root partial.
                n_sel = n_sel + Me.i_output_1(i - 1, 0)
            Next i

            'blocco combinazione
            If n_sel = 0 Then
                Me.i_output_0(0, 0) = 0
            ElseIf n_sel = 3 * 2 Then
                Me.i_output_0(0, 0) = 2
            Else
                Me.i_output_0(0, 0) = 1
            End If

            'blocco Giunzioni
            For i = 1 To 3
                ' Same rule as at root level: a group cascades to its eight leaves only after
                ' going from 0 to 2 or from 1 or 2 to 0.
                If Me.i_output_1(i - 1, 0) = 0 Then
                    If Me.i_output_1(i - 1, 1) <> 0 Then
                        For j = 1 To 8
                            Me.i_output_2(i - 1, j - 1, 0) = 0
                        Next j
                    End If
                ElseIf Me.i_output_1(i - 1, 0) = 2 Then
                    If Me.i_output_1(i - 1, 1) = 0 Then
                        For j = 1 To 8
                            Me.i_output_2(i - 1, j - 1, 0) = 2
                        Next j
                    End If
                End If
            Next i

            '3 livello
            For i = 1 To 3
                ' The group snapshot is taken right after the cascade. The same copy is repeated
                ' below with all the other snapshots.
                Me.i_output_1(i - 1, 1) = Me.i_output_1(i - 1, 0)
            Next i
            '4 livello
        ElseIf livello = 2 Then
            '1 livello
            '2 livello
            'blocco combinazione
            'numberi stati selezionati

            For i = 1 To 3
                For j = 1 To 8
                    ' Each leaf adds 0 or 2 to its group's sum, so 16 means all eight are ticked.
                    ' For example, three ticked leaves give 6, and the group becomes partial (1).
                    n_sel_tipo(i - 1) = n_sel_tipo(i - 1) + Me.i_output_2(i - 1, j - 1, 0)
                Next j
                If n_sel_tipo(i - 1) = 0 Then
                    Me.i_output_1(i - 1, 0) = 0
                ElseIf n_sel_tipo(i - 1) = 8 * 2 Then
                    Me.i_output_1(i - 1, 0) = 2
                Else
                    Me.i_output_1(i - 1, 0) = 1
                End If
            Next i

            'blocco combinazione
            For i = 1 To 3
                ' The output root is recounted from the group states just recomputed, so a leaf
                ' change reaches the root within the same pass.
                n_sel = n_sel + Me.i_output_1(i - 1, 0)
            Next i

            'blocco combinazione
            If n_sel = 0 Then
                Me.i_output_0(0, 0) = 0
            ElseIf n_sel = 3 * 2 Then
                Me.i_output_0(0, 0) = 2
            Else
                Me.i_output_0(0, 0) = 1
            End If

            '3 livello
            '4 livello
            'carico immagni
        End If
        ' The icons are redrawn after the cascade and recount, so they show the final states
        ' rather than only the node the user clicked.
        Call carica_immagini()

        ' These snapshots must be taken after every cascade and recount above, because the next
        ' click compares against them to detect a tick or untick. Copying before the cascade would
        ' make column 1 equal column 0, and no parent would ever cascade.
        Me.i_input_0(0, 1) = Me.i_input_0(0, 0)
        Me.i_output_0(0, 1) = Me.i_output_0(0, 0)
        '2 livello
        For i = 1 To 5
            Me.i_input_1(i - 1, 1) = Me.i_input_1(i - 1, 0)
        Next i
        For i = 1 To 3
            Me.i_output_1(i - 1, 1) = Me.i_output_1(i - 1, 0)
        Next i
        '3 livello
        For i = 1 To 3
            For j = 1 To 8
                Me.i_output_2(i - 1, j - 1, 1) = Me.i_output_2(i - 1, j - 1, 0)
            Next j
        Next i

    End Sub

    ''' <summary>
    ''' Uses each current state (0, 1 or 2) directly as the image index for both the normal and
    ''' selected icon. The tree's image list must therefore hold the unticked, partial and ticked
    ''' images at positions 0, 1 and 2.
    ''' </summary>
    Public Sub carica_immagini()
        Dim indice_input As Integer
        Dim indice_gruppo As Integer
        Dim indice_stato As Integer
        '1 livello
        TreeView1.Nodes(0).SelectedImageIndex = i_input_0(0, 0)
        TreeView1.Nodes(0).ImageIndex = i_input_0(0, 0)
        For indice_input = 1 To 5
            ' The five input children are read in the same order as i_input_1 rows, so tree order
            ' and array order must match.
            TreeView1.Nodes(0).Nodes(indice_input - 1).SelectedImageIndex = Me.i_input_1(indice_input - 1, 0)
            TreeView1.Nodes(0).Nodes(indice_input - 1).ImageIndex = Me.i_input_1(indice_input - 1, 0)
        Next indice_input
        TreeView1.Nodes(1).SelectedImageIndex = i_output_0(0, 0)
        TreeView1.Nodes(1).ImageIndex = i_output_0(0, 0)
        For indice_gruppo = 1 To 3
            TreeView1.Nodes(1).Nodes(indice_gruppo - 1).SelectedImageIndex = Me.i_output_1(indice_gruppo - 1, 0)
            TreeView1.Nodes(1).Nodes(indice_gruppo - 1).ImageIndex = Me.i_output_1(indice_gruppo - 1, 0)
        Next indice_gruppo
        For indice_gruppo = 1 To 3
            For indice_stato = 1 To 8
                ' Leaf nodes are addressed as Nodes(1).Nodes(group).Nodes(limit state). This is
                ' the same indexing that Salvaexcel uses to choose each grid and sheet name.
                TreeView1.Nodes(1).Nodes(indice_gruppo - 1).Nodes(indice_stato - 1).SelectedImageIndex = Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0)
                TreeView1.Nodes(1).Nodes(indice_gruppo - 1).Nodes(indice_stato - 1).ImageIndex = Me.i_output_2(indice_gruppo - 1, indice_stato - 1, 0)
            Next indice_stato
        Next indice_gruppo
    End Sub

End Class
