''' <summary>
''' These tests run the period-filtered report queries of DATABASE against rows whose dates are
''' stored as text, mostly d/M/yyyy. cambia_periodo and cambia_stato set the selection on the
''' database object before the queries run. Each query is called with a date column, text bounds and
''' filters. Its result table is compared, row order included, with the rows the test works out
''' itself by comparing real Date values. All dates are built from today, so the expected sets move
''' with the calendar but always match the inserted rows.
''' </summary>
Public Class ReportTests
    Private Const Vendite As String = "create table vendite (ID int, cliente nvarchar(50), tipo nvarchar(5), data nvarchar(10), importo int)"

    ''' <summary>
    ''' The day, month and year are joined without zero padding, so day 5 of month 3 becomes "5/3/"
    ''' plus the four-digit year, the same form as most stored rows.
    ''' </summary>
    Private Shared Function Giorno(ByVal d As Date) As String
        Return d.Day & "/" & d.Month & "/" & d.Year
    End Function

    <Fact>
    Sub J11_ogni_periodo_prende_le_sue_righe()
        Dim oggi As Date = Date.Today
        Dim inizio_mese As New Date(oggi.Year, oggi.Month, 1)
        ' Rows dated around today, written without leading zeros but for one that has them.
        Dim date_righe As Date() = {oggi, inizio_mese, inizio_mese.AddDays(-1), inizio_mese.AddMonths(-1), New Date(oggi.Year - 1, 1, 2), New Date(oggi.Year + 1, 1, 1), New Date(oggi.Year - 2, 12, 31)}
        Dim db = NuovoDatabase(Vendite)
        For i As Integer = 0 To date_righe.Length - 1
            ' Only index 1, the first of the month, is written zero-padded. The escaped slashes
            ' keep "/" literal whatever the culture, so the queries must also accept the padded
            ' form.
            Dim testo As String = If(i = 1, date_righe(i).ToString("dd\/MM\/yyyy"), Giorno(date_righe(i)))
            ' Each client is "C" followed by its index, which lets the expected list be rebuilt
            ' from indices alone.
            db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", i, "C" & i, "A", testo, 10 * (i + 1))
        Next
        db.cambia_stato(Stato.tutti)
        ' Each period maps to inclusive bounds. The end of the current month is the first of the
        ' next month minus one day, and da_a runs from the second day of last month to today.
        Dim periodi As New Dictionary(Of Periodo, Date()) From {
            {Periodo.anno_corrente, {New Date(oggi.Year, 1, 1), New Date(oggi.Year, 12, 31)}},
            {Periodo.anno_scorso, {New Date(oggi.Year - 1, 1, 1), New Date(oggi.Year - 1, 12, 31)}},
            {Periodo.mese_corrente, {inizio_mese, inizio_mese.AddMonths(1).AddDays(-1)}},
            {Periodo.mese_scorso, {inizio_mese.AddMonths(-1), inizio_mese.AddDays(-1)}},
            {Periodo.da_a, {inizio_mese.AddMonths(-1).AddDays(1), oggi}}}
        For Each periodo In periodi
            db.cambia_periodo(periodo.Key)
            ' The expected clients are the indices whose date lies inside the bounds, kept in
            ' ascending index order. For example, the row dated 2 January of last year belongs
            ' only to anno_scorso.
            Dim attese = Enumerable.Range(0, date_righe.Length).Where(Function(i) date_righe(i) >= periodo.Value(0) AndAlso date_righe(i) <= periodo.Value(1)).Select(Function(i) "C" & i)
            Dim da As String = Giorno(periodo.Value(0)), a As String = Giorno(periodo.Value(1))
            Assert.Equal(String.Join(",", attese), Righe(db.gestisci_dati_temporali("data", da, a, "cliente", "vendite", "tipo = 'A'", "order by ID", False, ""), "vendite", "cliente"))
            Assert.Equal(String.Join(",", attese), Righe(db.gestisci_dati_temporali2("data", da, a, "cliente", "vendite", "tipo = 'A'", "order by ID", False, ""), "vendite", "cliente"))
            ' This variant takes no where text, but every row has tipo 'A', so the expected set is
            ' the same.
            Assert.Equal(String.Join(",", attese), Righe(db.gestisci_dati_temporali3("data", da, a, "cliente", "vendite", "order by ID", False, ""), "vendite", "cliente"))
            ' Ordering by "ID" is expected to return the rows reversed, for both overloads.
            Assert.Equal(String.Join(",", attese.Reverse()), Righe(db.gestione_andamento_per_date_con_where("data", da, a, "cliente", "vendite", "tipo", "A", "ID"), "vendite", "cliente"))
            Assert.Equal(String.Join(",", attese.Reverse()), Righe(db.gestione_andamento_per_date_con_where("data", da, a, "cliente", "vendite", "tipo", "A", "ID", False, ""), "vendite", "cliente"))
            ' Ordering by cliente still matches ascending index, because "C0" to "C6" have single
            ' digits and sort as text in index order.
            Assert.Equal(String.Join(",", attese), Righe(db.gestione_andamento_per_date_con_where2("data", da, a, "cliente", "vendite", "tipo", "A", "cliente"), "vendite", "cliente"))
        Next
    End Sub

    <Fact>
    Sub J11_somma_raggruppata_del_periodo()
        Dim db = NuovoDatabase("create table movimenti (cliente nvarchar(50), tipo nvarchar(5), causale nvarchar(5), data nvarchar(10), importo int)")
        Dim oggi As String = Giorno(Date.Today)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Rossi", "A", "V", oggi, 10)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Rossi", "A", "V", oggi, 5)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Bianchi", "A", "V", oggi, 7)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Rossi", "B", "V", oggi, 100)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Rossi", "A", "R", oggi, 200)
        db.Inserisci_5("movimenti", "cliente, tipo, causale, data, importo", "Rossi", "A", "V", Giorno(Date.Today.AddYears(-1)), 1000)
        db.cambia_periodo(Periodo.anno_corrente)
        db.cambia_stato(Stato.tutti)
        ' The bounds are empty and the period is anno_corrente. Only tipo A, causale V rows from
        ' this year may count, so Rossi gets 10+5=15 and Bianchi 7. The 100 (tipo B), the 200
        ' (causale R) and last year's 1000 are left out.
        Dim dati = db.gestione_andamento_per_date_con_where_and2("data", "", "", "cliente, sum(importo) as totale", "movimenti", "tipo", "A", "causale", "V", "cliente")
        Dim totali = dati.Tables("movimenti").Rows.Cast(Of DataRow).ToDictionary(Function(r) CStr(r("cliente")), Function(r) CInt(r("totale")))
        Assert.Equal(New Dictionary(Of String, Integer) From {{"Bianchi", 7}, {"Rossi", 15}}, totali)
    End Sub

    <Fact>
    Sub J11_Gestione_andamento_azzera_le_griglie()
        Dim db = NuovoDatabase(Vendite)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 1, "Rossi", "A", Giorno(Date.Today), 10)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 2, "Bianchi", "B", Giorno(Date.Today), 20)
        db.cambia_periodo(Periodo.anno_corrente)
        db.cambia_stato(Stato.tutti)
        Using form As New Form()
            Dim dati As New DataGridView(), supporto As New DataGridView()
            form.Controls.Add(dati)
            form.Controls.Add(supporto)
            ' Each grid starts with a column named "vecchia", so a later column count of zero
            ' shows that the call cleared it.
            dati.Columns.Add("vecchia", "vecchia")
            supporto.Columns.Add("vecchia", "vecchia")
            ' The grids sit in a Form and are disposed with it.
            Dim risultato = db.Gestione_andamento(dati, supporto, "data", "", "", "cliente, importo", "vendite", "tipo", "A")
            Assert.Equal(0, dati.Columns.Count)
            Assert.Equal(0, supporto.Columns.Count)
            ' The result comes back in a table named "elenco" and holds only the tipo A row.
            Assert.Equal("Rossi", Righe(risultato, "elenco", "cliente"))
        End Using
    End Sub

    <Fact>
    Sub Union_di_due_tabelle_nella_tabella_chiesta()
        Dim db = NuovoDatabase(Vendite)
        ' acquisti gets the same columns as vendite by renaming the table in the create statement.
        Esegui(db, Vendite.Replace("vendite", "acquisti"))
        Dim oggi As String = Giorno(Date.Today)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 1, "Rossi", "A", oggi, 10)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 2, "Rossi", "A", oggi, 5)
        db.Inserisci_5("vendite", "ID, cliente, tipo, data, importo", 3, "Neri", "A", Giorno(Date.Today.AddYears(-1)), 7)
        db.Inserisci_5("acquisti", "ID, cliente, tipo, data, importo", 1, "Bianchi", "B", oggi, 3)
        db.Inserisci_5("acquisti", "ID, cliente, tipo, data, importo", 2, "Verdi", "C", oggi, 4)
        db.cambia_periodo(Periodo.anno_corrente)
        db.cambia_stato(Stato.tutti)
        ' The combined rows are expected in the table named after the first table, vendite, with a
        ' Boolean check column " " in front.
        Dim tabella = db.gestione_andamento_per_date_con_where_UNION("data", "", "", "cliente, sum(importo) as totale", "vendite", "tipo", "A", "cliente",
                                                                     "cliente, sum(importo) as totale", "acquisti", "tipo", "B", "cliente", "cliente").Tables("vendite")
        Assert.Equal(" ", tabella.Columns(0).ColumnName)
        Assert.Equal(GetType(Boolean), tabella.Columns(0).DataType)
        ' Vendite tipo A this year gives Rossi 10+5=15, since Neri is from last year. Acquisti
        ' tipo B gives Bianchi 3, and Verdi is tipo C. Ordered by cliente, this is Bianchi then
        ' Rossi.
        Assert.Equal("Bianchi,Rossi", Righe(tabella.DataSet, "vendite", "cliente"))
        Assert.Equal("3,15", Righe(tabella.DataSet, "vendite", "totale"))
        db.Inserisci_5("acquisti", "ID, cliente, tipo, data, importo", 3, "Rossi", "B", oggi, 10)
        ' After the new Rossi row, the total sums both tables' matching amounts: 10+5 from vendite
        ' plus 3+10 from acquisti gives 28.
        Dim tutte = db.gestione_andamento_per_date_con_where_UNION_ALL("data", "", "", "sum(importo) as totale", "importo", "vendite", "tipo", "A", "importo", "acquisti", "tipo", "B", "totale")
        Assert.Equal("28", Righe(tutte, "vendite", "totale"))
    End Sub
End Class
