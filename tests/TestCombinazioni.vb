Public Class TestCombinazioni

    ''' <summary>G1, G2, Q1, Q2 (neve), E1 (sisma x) with their defaults, all in one group.</summary>
    Private Sub Progetto_esempio()
        Nuovo_progetto()
        Aggiungi_carico("G1", 0, 0)
        Aggiungi_carico("G2", 0, 1)
        Aggiungi_carico("Q1", 0, 2)
        Aggiungi_carico("Q2", 0, 10)
        Aggiungi_carico("E1", 0, 14)
        Aggiungi_gruppo("Gruppo1", "G1", "G2", "Q1", "Q2", "E1")
    End Sub

    <Fact>
    Public Sub Conteggi_del_progetto_di_esempio()
        UI(Sub()
               Progetto_esempio()
               Assert.Equal("16 16 8 2 3 4 2 0 51", Conteggi())
           End Sub)
    End Sub

End Class
