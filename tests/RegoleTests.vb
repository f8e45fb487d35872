''' <summary>
''' These tests check three rules of DATABASE. A leading check column named " " appears only when
''' asked for. A Nothing filter value matches stored empty strings. An update that fails throws and
''' leaves the rows as they were. Each test builds its own scratch database through the Scratch
''' helpers.
''' </summary>
Public Class RegoleTests
    <Fact>
    Sub Colonna_di_spunta_solo_dove_chiesta()
        Dim db = ConClienti()
        Assert.Equal("ID", db.selezione("ID, nome", "clienti", False).Tables("elenco").Columns(0).ColumnName)
        ' Passing True replaces ID as the first column with one named by a single space.
        Assert.Equal(" ", db.selezione("ID, nome", "clienti", True).Tables("elenco").Columns(0).ColumnName)
        Assert.Equal("ID", db.selezione_con_where_LIKE_CONTIENE("ID, nome", "clienti", "nome like '%oss%'", False).Tables("clienti").Columns(0).ColumnName)
        ' Leaving out the last argument gives the same result as passing True.
        Assert.Equal(" ", db.selezione_con_where_LIKE_CONTIENE("ID, nome", "clienti", "nome like '%oss%'").Tables("clienti").Columns(0).ColumnName)
        Assert.Equal("ID", db.selezione_embedded("ID, nome", "clienti").Tables("elenco").Columns(0).ColumnName)
    End Sub

    <Fact>
    Sub Valore_Nothing_cerca_la_stringa_vuota()
        Dim db = NuovoDatabase(TabellaClienti)
        db.Inserisci_3("clienti", "ID, nome, citta", 1, "Rossi", "")
        db.Inserisci_3("clienti", "ID, nome, citta", 2, "Bianchi", Nothing)
        db.Inserisci_3("clienti", "ID, nome, citta", 3, "Verdi", "Roma")
        ' Rossi has "" and Bianchi has a NULL city, and only Rossi is expected back, so Nothing is
        ' compared as the empty string, not as NULL.
        Assert.Equal("Rossi", Righe(db.selezione_con_where("nome", "clienti", "citta", Nothing), "clienti", "nome"))
        Assert.Equal("Rossi", db.selezione_con_where_rsituiscevalore_con_VUOTO("nome", "clienti", "citta", Nothing))
    End Sub

    <Fact>
    Sub Errore_catturato_lascia_la_tabella_com_era()
        Dim db = ConClienti()
        ' Both updates name a column that does not exist and must throw.
        Assert.ThrowsAny(Of Exception)(Sub() db.modifica_2("clienti", "nome", "Verdi", "colonna_inesistente", "x", "ID", 1))
        Assert.ThrowsAny(Of Exception)(Sub() db.modifica_1("clienti", "nome", "Verdi", "colonna_inesistente", 1))
        ' The names must still be in insertion order with Rossi first, so the value "Verdi" never
        ' reached the row with ID 1.
        Assert.Equal("Rossi,Bianchi,Verdi", Righe(db.selezione("nome", "clienti"), "clienti", "nome"))
    End Sub
End Class
