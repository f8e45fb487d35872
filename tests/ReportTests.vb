Public Class ReportTests
    Private Const Vendite As String = "create table vendite (ID int, cliente nvarchar(50), tipo nvarchar(5), data nvarchar(10), importo int)"

    Private Shared Function Giorno(ByVal d As Date) As String
        Return d.Day & "/" & d.Month & "/" & d.Year
    End Function

    <Fact>
    Sub Union_di_due_tabelle_nella_tabella_chiesta()
        Dim db = NuovoDatabase(Vendite)
        Esegui(db, Vendite.Replace("vendite", "acquisti"))
        Dim oggi As String = Giorno(Date.Today)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 1, "Rossi", "A", oggi, 10)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 2, "Rossi", "A", oggi, 5)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 3, "Neri", "A", Giorno(Date.Today.AddYears(-1)), 7)
        db.Inserisci_5("acquisti", "ID, cliente, tipo, data, importo", 1, "Bianchi", "B", oggi, 3)
        db.Inserisci_5("acquisti", "ID, cliente, tipo, data, importo", 2, "Verdi", "C", oggi, 4)
        db.cambia_periodo(Periodo.anno_corrente)
        db.cambia_stato(Stato.tutti)
        Dim tabella = db.gestione_andamento_per_date_con_where_UNION("data", "", "", "cliente, sum(importo) as totale", "vendite", "tipo", "A", "cliente",
                                                                     "cliente, sum(importo) as totale", "acquisti", "tipo", "B", "cliente", "cliente").Tables("vendite")
        Assert.Equal(" ", tabella.Columns(0).ColumnName)
        Assert.Equal(GetType(Boolean), tabella.Columns(0).DataType)
        Assert.Equal("Bianchi,Rossi", Righe(tabella.DataSet, "vendite", "cliente"))
        Assert.Equal("3,15", Righe(tabella.DataSet, "vendite", "totale"))
    End Sub
End Class
