' Stand-in for Microsoft Word, a host program that is not rebuilt here (there is no Word and no
' COM on this machine). It keeps the members that COMB calls under their real names and holds the
' document for real: its paragraphs and tables in order; fonts and borders are held and not shown.
' When the program makes Word visible, each document is written as plain text (a line a paragraph,
' a line a table row with the cells tab-separated) to a file in the folder named by the environment
' variable OFFICE_STUB_DIR (the temp folder when it is unset), and the file path is printed.
Namespace Microsoft.Office.Interop.Word

    Public Enum WdUnits
        wdStory = 6
    End Enum

    Public Enum WdBorderType
        wdBorderTop = -1
        wdBorderLeft = -2
        wdBorderBottom = -3
        wdBorderRight = -4
    End Enum

    Public Enum WdLineStyle
        wdLineStyleNone = 0
        wdLineStyleSingle = 1
        wdLineStyleDouble = 7
    End Enum

    Public Enum WdLineWidth
        wdLineWidth025pt = 2
    End Enum

    Public Class Application
        Private ReadOnly documenti As New Documents(Me)
        Private ReadOnly selezione As New Selection(Me)
        Private visibile As Boolean

        Public ReadOnly Property Documents As Documents
            Get
                Return documenti
            End Get
        End Property

        Public ReadOnly Property Selection As Selection
            Get
                Return selezione
            End Get
        End Property

        Public Property Visible As Boolean
            Get
                Return visibile
            End Get
            Set(value As Boolean)
                visibile = value
                If value Then
                    For Each doc In documenti.Elenco
                        doc.Mostra()
                    Next
                End If
            End Set
        End Property
    End Class

    Public Class Documents
        Private ReadOnly app As Application
        Friend ReadOnly Elenco As New List(Of Document)
        Friend Attivo As Document
        Private Shared numero As Integer

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public Function Add(Optional Template As Object = Nothing, Optional NewTemplate As Object = Nothing,
                            Optional DocumentType As Object = Nothing, Optional Visible As Object = Nothing) As Document
            numero += 1
            Attivo = New Document(app, "Documento" & numero)
            Elenco.Add(Attivo)
            Return Attivo
        End Function
    End Class

    Public Class Document
        Private ReadOnly app As Application
        Public Property Name As String
        ''' <summary>The document in order: a StringBuilder is a paragraph, a Table is a table.</summary>
        Friend ReadOnly Blocchi As New List(Of Object) From {New Text.StringBuilder()}

        Friend Sub New(app As Application, nome As String)
            Me.app = app
            Name = nome
        End Sub

        Public ReadOnly Property Application As Application
            Get
                Return app
            End Get
        End Property

        Public ReadOnly Property Paragraphs As Paragraphs
            Get
                Return New Paragraphs(Me)
            End Get
        End Property

        Public ReadOnly Property Tables As Tables
            Get
                Return New Tables(Me)
            End Get
        End Property

        Friend Function UltimoParagrafo() As Text.StringBuilder
            If TypeOf Blocchi(Blocchi.Count - 1) IsNot Text.StringBuilder Then Blocchi.Add(New Text.StringBuilder())
            Return DirectCast(Blocchi(Blocchi.Count - 1), Text.StringBuilder)
        End Function

        Friend Function Testo() As String
            Dim sb As New Text.StringBuilder()
            For Each b In Blocchi
                If TypeOf b Is Table Then
                    sb.Append(DirectCast(b, Table).Testo())
                Else
                    sb.Append(b.ToString()).Append(vbLf)
                End If
            Next
            Return sb.ToString()
        End Function

        Friend Sub Mostra()
            Scrivi(Name & ".txt", Testo())
        End Sub
    End Class

    ''' <summary>The insertion point, always at the end of the active document after EndKey.</summary>
    Public Class Selection
        Private ReadOnly app As Application
        Private ReadOnly carattere As New Font()

        Friend Sub New(app As Application)
            Me.app = app
        End Sub

        Public ReadOnly Property Font As Font
            Get
                ' One Font serves the whole application and is applied to no text. In Word the
                ' selection's font formats what is typed.
                Return carattere
            End Get
        End Property

        Public ReadOnly Property Range As Range
            Get
                Return New Range(app.Documents.Attivo, Nothing)
            End Get
        End Property

        Public Function EndKey(Optional Unit As Object = Nothing, Optional Extend As Object = Nothing) As Integer
            ' Nothing moves and 0 comes back, unlike Word, which moves the selection to the end
            ' and returns the count moved. Here typing always goes to the end of the active
            ' document anyway.
            Return 0
        End Function

        Public Sub TypeText(Text As String)
            ' A carriage return in the text starts no new paragraph here, unlike in Word.
            app.Documents.Attivo.UltimoParagrafo().Append(Text)
        End Sub
    End Class

    Public Class Paragraphs
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        Public Function Add(Optional Range As Object = Nothing) As Paragraph
            ' The Range is ignored. Word adds the paragraph at that range, while this stub adds it
            ' only at the end.
            doc.Blocchi.Add(New Text.StringBuilder())
            Return New Paragraph()
        End Function
    End Class

    Public Class Paragraph
    End Class

    ''' <summary>The end of a document, or the text of one table cell.</summary>
    Public Class Range
        Private ReadOnly doc As Document
        Private ReadOnly cella As Cell
        Private ReadOnly bordi As New Borders()

        Friend Sub New(doc As Document, cella As Cell)
            Me.doc = doc
            Me.cella = cella
        End Sub

        Public Property Text As String
            Get
                ' In Word a cell's text ends with an end-of-cell mark, but this stub returns the
                ' bare text.
                If cella IsNot Nothing Then Return cella.Testo
                Return doc.Testo()
            End Get
            Set(value As String)
                If cella IsNot Nothing Then cella.Testo = value Else doc.UltimoParagrafo().Append(value)
            End Set
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return If(cella IsNot Nothing, cella.Borders, bordi)
            End Get
        End Property

        Public Sub InsertParagraph()
            If cella IsNot Nothing Then cella.Testo &= vbLf Else doc.Blocchi.Add(New Text.StringBuilder())
        End Sub
    End Class

    Public Class Tables
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        ''' <summary>Adds a table at the end of the document, followed by an empty paragraph.</summary>
        Public Function Add(Range As Range, NumRows As Integer, NumColumns As Integer,
                            Optional DefaultTableBehavior As Object = Nothing, Optional AutoFitBehavior As Object = Nothing) As Table
            ' The Range and both behaviours are ignored. Word puts the table at the range, while
            ' this stub puts it at the end.
            Dim tabella As New Table(doc, NumRows, NumColumns)
            doc.Blocchi.Add(tabella)
            doc.Blocchi.Add(New Text.StringBuilder())
            Return tabella
        End Function
    End Class

    Public Class Table
        Private ReadOnly celle(,) As Cell

        Friend Sub New(doc As Document, righe As Integer, colonne As Integer)
            ReDim celle(righe - 1, colonne - 1)
            For r = 0 To righe - 1
                For c = 0 To colonne - 1
                    celle(r, c) = New Cell(doc)
                Next
            Next
        End Sub

        Public Function Cell(Row As Integer, Column As Integer) As Cell
            Return celle(Row - 1, Column - 1)
        End Function

        Friend Function Testo() As String
            Dim sb As New Text.StringBuilder()
            For r = 0 To celle.GetLength(0) - 1
                For c = 0 To celle.GetLength(1) - 1
                    If c > 0 Then sb.Append(vbTab)
                    sb.Append(celle(r, c).Testo)
                Next
                sb.Append(vbLf)
            Next
            Return sb.ToString()
        End Function
    End Class

    Public Class Cell
        Friend Testo As String = ""
        Private ReadOnly bordi As New Borders()
        Private ReadOnly doc As Document

        Friend Sub New(doc As Document)
            Me.doc = doc
        End Sub

        Public ReadOnly Property Range As Range
            Get
                Return New Range(doc, Me)
            End Get
        End Property

        Public ReadOnly Property Borders As Borders
            Get
                Return bordi
            End Get
        End Property
    End Class

    Public Class Font
        Public Property Name As String
        Public Property Subscript As Integer
    End Class

    Public Class Borders
        Private ReadOnly bordi As New Dictionary(Of WdBorderType, Border)

        Default Public ReadOnly Property Item(Index As WdBorderType) As Border
            Get
                If Not bordi.ContainsKey(Index) Then bordi(Index) = New Border()
                Return bordi(Index)
            End Get
        End Property
    End Class

    Public Class Border
        Public Property LineStyle As WdLineStyle
        Public Property LineWidth As WdLineWidth
    End Class

End Namespace
