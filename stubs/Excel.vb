' Stand-in for Microsoft Excel, a host program that is not rebuilt here (there is no Excel and no
' COM on this machine). It keeps the members that COMB calls under their real names and holds the
' workbook for real: sheets, names and cell values; formatting is held and not shown. When the
' program makes Excel visible, each sheet is written as tab-separated text to a file in the folder
' named by the environment variable OFFICE_STUB_DIR (the temp folder when it is unset), and the
' file paths are printed.
Namespace Microsoft.Office.Interop.Excel

    Public Class Application
        Private ReadOnly libri As New Workbooks(Me)
        Private visibile As Boolean

        Public Property DisplayAlerts As Boolean = True

        Public ReadOnly Property Workbooks As Workbooks
            Get
                Return libri
            End Get
        End Property

        Private ReadOnly Property ActiveWorkbook As Workbook
            Get
                Return libri.Attivo
            End Get
        End Property

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return ActiveWorkbook.Worksheets
            End Get
        End Property

        Public ReadOnly Property ActiveSheet As Object
            Get
                Return ActiveWorkbook.Worksheets.Attivo
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return visibile
            End Get
            Set(value As Boolean)
                visibile = value
                If value Then
                    For Each libro In libri.Elenco
                        libro.Mostra()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Workbooks
        Private ReadOnly app As Application
        Friend ReadOnly Elenco As New List(Of Workbook)
        Friend Attivo As Workbook
        Private Shared numero As Integer

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Add(Optional Template As Object = Nothing) As Workbook
            numero += 1
            Attivo = New Workbook("Cartel" & numero)
            Elenco.Add(Attivo)
            Return Attivo
        End Function
    End Class

    Public Class Workbook
        Public Property Name As String
        Private ReadOnly fogli As Sheets

        Friend Sub New(nome As String)
            Name = nome
            fogli = New Sheets()
            fogli.Add()
        End Sub

        Public ReadOnly Property Worksheets As Sheets
            Get
                Return fogli
            End Get
        End Property

        ''' <summary>Writes every sheet as tab-separated text and prints the file paths.</summary>
        Friend Sub Mostra()
            For Each foglio In fogli.Elenco
                Scrivi(Name & "_" & foglio.Name & ".tsv", foglio.Testo())
            Next
        End Sub
    End Class

    Public Class Sheets
        Friend ReadOnly Elenco As New List(Of Worksheet)
        Friend Attivo As Worksheet
        Private creati As Integer

        Public ReadOnly Property Count As Integer
            Get
                Return Elenco.Count
            End Get
        End Property

        ''' <summary>A sheet by its position (from 1).</summary>
        Default Public ReadOnly Property Item(Index As Object) As Object
            Get
                ' Only a position works here. Excel also takes a sheet name, which CInt fails to
                ' convert in this stub.
                Return Elenco(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>Adds a new sheet before the active one and makes it active, as Excel does.</summary>
        Public Function Add(Optional Before As Object = Nothing, Optional After As Object = Nothing,
                            Optional Count As Object = Nothing, Optional Type As Object = Nothing) As Object
            ' Before, After, Count and Type are ignored. Excel places the sheet by Before or After
            ' and adds Count sheets, while this stub always adds one sheet before the active one.
            creati += 1
            Dim foglio As New Worksheet(Me, "Foglio" & creati)
            Dim posizione = If(Attivo Is Nothing, 0, Elenco.IndexOf(Attivo))
            Elenco.Insert(posizione, foglio)
            Attivo = foglio
            Return foglio
        End Function

        ''' <summary>
        ''' Excel raises an error on deleting the only sheet, while this stub returns without one.
        ''' </summary>
        Friend Sub Togli(foglio As Worksheet)
            ' A workbook keeps at least one sheet.
            If Elenco.Count = 1 Then Exit Sub
            Dim posizione = Elenco.IndexOf(foglio)
            Elenco.Remove(foglio)
            If Attivo Is foglio Then Attivo = Elenco(Math.Min(posizione, Elenco.Count - 1))
        End Sub
    End Class

    Public Class Worksheet
        Private ReadOnly fogli As Sheets
        Public Property Name As String
        Friend ReadOnly Valori As New Dictionary(Of Long, Object)
        Friend ReadOnly Larghezze As New Dictionary(Of Integer, Double)

        Friend Sub New(fogli As Sheets, nome As String)
            Me.fogli = fogli
            Name = nome
        End Sub

        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue)
            End Get
        End Property

        Public ReadOnly Property Columns As Range
            Get
                Return New Range(Me, 1, 1, Integer.MaxValue, Integer.MaxValue, True)
            End Get
        End Property

        Public ReadOnly Property Range(Cell1 As Object, Optional Cell2 As Object = Nothing) As Range
            Get
                ' Only Range objects are taken here. Excel also takes address strings such as
                ' "A1:B2", which this DirectCast rejects.
                Dim a As Range = Cell1
                Dim b As Range = If(Cell2, Cell1)
                Return New Range(Me, Math.Min(a.Riga1, b.Riga1), Math.Min(a.Colonna1, b.Colonna1),
                                 Math.Max(a.Riga2, b.Riga2), Math.Max(a.Colonna2, b.Colonna2))
            End Get
        End Property

        Public Sub [Select](Optional Replace As Object = Nothing)
            fogli.Attivo = Me
        End Sub

        Public Sub Delete()
            fogli.Togli(Me)
        End Sub

        Friend Shared Function Chiave(riga As Integer, colonna As Integer) As Long
            Return CLng(riga) * 100000L + colonna
        End Function

        ''' <summary>The used area of the sheet as tab-separated lines.</summary>
        Friend Function Testo() As String
            Dim righe = 0, colonne = 0
            For Each k In Valori.Keys
                righe = Math.Max(righe, CInt(k \ 100000L))
                colonne = Math.Max(colonne, CInt(k Mod 100000L))
            Next
            Dim sb As New Text.StringBuilder()
            For r = 1 To righe
                Dim celle(colonne - 1) As String
                For c = 1 To colonne
                    Dim v As Object = Nothing
                    If Valori.TryGetValue(Chiave(r, c), v) AndAlso v IsNot Nothing Then celle(c - 1) = Convert.ToString(v)
                Next
                sb.Append(String.Join(vbTab, celle)).Append(vbLf)
            Next
            Return sb.ToString()
        End Function
    End Class

    ''' <summary>A rectangle of cells; Columns gives a range whose items are whole columns.</summary>
    Public Class Range
        Private ReadOnly foglio As Worksheet
        Friend ReadOnly Riga1, Colonna1, Riga2, Colonna2 As Integer
        Private ReadOnly diColonne As Boolean

        Friend Sub New(foglio As Worksheet, riga1 As Integer, colonna1 As Integer, riga2 As Integer, colonna2 As Integer,
                       Optional diColonne As Boolean = False)
            Me.foglio = foglio
            Me.Riga1 = riga1
            Me.Colonna1 = colonna1
            Me.Riga2 = riga2
            Me.Colonna2 = colonna2
            Me.diColonne = diColonne
        End Sub

        ''' <summary>The cell at (RowIndex, ColumnIndex) from the range's corner; on Columns, column RowIndex.</summary>
        Default Public Property Item(RowIndex As Object, Optional ColumnIndex As Object = Nothing) As Object
            Get
                If diColonne Then
                    Dim c = Colonna1 + CInt(RowIndex) - 1
                    Return New Range(foglio, 1, c, Integer.MaxValue, c)
                End If
                Dim r = Riga1 + CInt(RowIndex) - 1
                Dim col = Colonna1 + CInt(If(ColumnIndex, 1)) - 1
                Return New Range(foglio, r, col, r, col)
            End Get
            Set(value As Object)
                DirectCast(Item(RowIndex, ColumnIndex), Range).Value = value
            End Set
        End Property

        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                foglio.Valori.TryGetValue(Worksheet.Chiave(Riga1, Colonna1), v)
                Return v
            End Get
            Set(value As Object)
                If TypeOf value Is Range Then value = DirectCast(value, Range).Value
                ' Only the top-left cell is written and read. Excel sets every cell of a larger
                ' range and returns an array of their values.
                foglio.Valori(Worksheet.Chiave(Riga1, Colonna1)) = value
            End Set
        End Property

        ''' <summary>
        ''' Each access to Cells, Columns or Range builds a new Range, so formatting set on it is
        ''' lost with the object. In Excel it stays on the cells.
        ''' </summary>
        Public ReadOnly Property Font As New Font()
        Public ReadOnly Property Interior As New Interior()
        Public ReadOnly Property Borders As New Borders()
        Public Property HorizontalAlignment As Object
        Public Property VerticalAlignment As Object

        Public Property ColumnWidth As Object
            Get
                Dim w As Double = 8.43
                foglio.Larghezze.TryGetValue(Colonna1, w)
                Return w
            End Get
            Set(value As Object)
                foglio.Larghezze(Colonna1) = CDbl(value)
            End Set
        End Property

        ''' <summary>Widens the column to its longest value.</summary>
        Public Function AutoFit() As Object
            Dim w As Double = 0
            For Each k In foglio.Valori
                ' The width is the longest value's length in characters, not the rendered width
                ' that Excel measures.
                If CInt(k.Key Mod 100000L) = Colonna1 AndAlso k.Value IsNot Nothing Then
                    w = Math.Max(w, Convert.ToString(k.Value).Length)
                End If
            Next
            foglio.Larghezze(Colonna1) = w
            Return True
        End Function

        Public Function Merge(Optional Across As Object = Nothing) As Object
            ' Nothing is merged here, so the cells keep their own values, unlike in Excel.
            Return True
        End Function
    End Class

    Public Class Font
        Public Property Bold As Object
    End Class

    Public Class Interior
        Public Property Color As Object
    End Class

    Public Class Borders
        Private ReadOnly bordi As New Dictionary(Of Integer, Border)
        Public Property LineStyle As Object

        Default Public ReadOnly Property Item(Index As Integer) As Border
            Get
                If Not bordi.ContainsKey(Index) Then bordi(Index) = New Border()
                Return bordi(Index)
            End Get
        End Property
    End Class

    Public Class Border
        Public Property LineStyle As Object
    End Class

End Namespace
