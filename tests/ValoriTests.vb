''' <summary>
''' These tests check the single-value readers, the numbering helpers and the duplicate-name lookup
''' of DATABASE. ConRighe inserts IDs 1, 4 and 2 out of order and leaves Verdi's city NULL. That way
''' the numbering tests depend on the largest ID rather than the last one, and the readers meet a
''' NULL.
''' </summary>
Public Class ValoriTests
    Private Shared Function ConRighe() As Database.DATABASE
        Dim db = NuovoDatabase(TabellaClienti)
        db.Inserisci_3("clienti", "ID, nome, citta", 1, "Rossi", "Roma")
        db.Inserisci_3("clienti", "ID, nome, citta", 4, "Bianchi", "Milano")
        db.Inserisci_3("clienti", "ID, nome, citta", 2, "Verdi", Nothing)
        Return db
    End Function

    <Fact>
    Sub J6_legge_un_valore_o_un_record()
        Dim db = ConRighe()
        Assert.Equal("Bianchi", db.selezione_con_where_rsituiscevalore_con_VUOTO("nome", "clienti", "ID", 4))
        ' With no row for ID 9, the VUOTO variant gives "" and the ZERO variant gives "0".
        Assert.Equal("", db.selezione_con_where_rsituiscevalore_con_VUOTO("nome", "clienti", "ID", 9))
        Assert.Equal("0", db.selezione_con_where_rsituiscevalore_con_ZERO("nome", "clienti", "ID", 9))
        ' Two columns are requested, yet a third Nothing entry is expected at the end of the
        ' array.
        Assert.Equal({"Rossi", "Roma", Nothing}, db.ottienidati("nome, citta", "clienti", "ID", 1))
        ' Verdi's NULL city is expected back as Nothing, not as "".
        Assert.Equal({"Verdi", Nothing, Nothing}, db.ottieni_stringhe("nome, citta", "clienti", "ID", "2"))
        Dim scelta As New ComboBox() With {.Text = "Bianchi"}
        Assert.Equal("Bianchi", db.selezione_con_where_classico_valore(scelta, "nome", "clienti", "ID", "4"))
        ' After all these reads the connection is expected to be closed again.
        Assert.Equal(ConnectionState.Closed, db.connessione.State)
    End Sub

    <Fact>
    Sub J7_numeri_successivi()
        Dim db = ConRighe()
        ' The result is 4, the highest ID, even though 2 was inserted last.
        Assert.Equal(4, db.leggere_ultimo_id("clienti", "ID"))
        Assert.Equal(5, db.leggere_ultimo_id_piu_uno("clienti", "ID"))
        ' The next number is padded with zeros to five digits.
        Assert.Equal("00005", db.numero_progressivo_codice("clienti", "ID"))
    End Sub

    <Fact>
    Sub J7_su_tabella_vuota_e_oltre_cento_righe()
        Dim db = NuovoDatabase(TabellaClienti)
        ' On an empty table, both the last ID and the next ID are 1.
        Assert.Equal(1, db.leggere_ultimo_id("clienti", "ID"))
        Assert.Equal(1, db.leggere_ultimo_id_piu_uno("clienti", "ID"))
        Assert.Equal("00001", db.numero_progressivo_codice("clienti", "ID"))
        For i As Integer = 1 To 120
            db.Inserisci_1("clienti", "ID", i)
        Next
        ' Past 100 rows the code is still five digits: 120 rows give "00121".
        Assert.Equal("00121", db.numero_progressivo_codice("clienti", "ID"))
    End Sub

    <Fact>
    Sub J7_primo_numero_di_documento_libero()
        Dim db = NuovoDatabase("create table documenti (numero int, titolare int, anno int, tipo int)")
        ' With no documents yet, the first free number is 1.
        Assert.Equal(1, db.selezione_con_where_e_and_NUMERO("numero", "documenti", "titolare", 1, "anno", 2026, "tipo", 3))
        For Each numero In {1, 2, 4}
            db.Inserisci_4("documenti", "numero, titolare, anno, tipo", numero, 1, 2026, 3)
        Next
        db.Inserisci_4("documenti", "numero, titolare, anno, tipo", 3, 2, 2026, 3)
        ' Titolare 1 holds 1, 2 and 4, so the gap 3 is returned. The 3 held by titolare 2 does not
        ' count.
        Assert.Equal(3, db.selezione_con_where_e_and_NUMERO("numero", "documenti", "titolare", 1, "anno", 2026, "tipo", 3))
        Assert.Equal(1, db.selezione_con_where_e_and_NUMERO("numero", "documenti", "titolare", 2, "anno", 2026, "tipo", 1))
        db.Inserisci_4("documenti", "numero, titolare, anno, tipo", 3, 1, 2026, 3)
        ' Once 3 is filled, the numbers 1 to 4 are all taken and 5 is next.
        Assert.Equal(5, db.selezione_con_where_e_and_NUMERO("numero", "documenti", "titolare", 1, "anno", 2026, "tipo", 3))
    End Sub

    <Fact>
    Sub J8_nome_gia_presente()
        Dim db = ConRighe()
        ' A match returns its ID as a string, and no match returns Nothing.
        Assert.Equal("4", db.controllo_nome_gia_presente("ID", "clienti", "nome", "Bianchi"))
        Assert.Null(db.controllo_nome_gia_presente("ID", "clienti", "nome", "Neri"))
    End Sub
End Class
