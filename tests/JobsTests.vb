''' <summary>
''' Tests the DATABASE class on its jobs: opening a shipped file with its folders, backup and
''' connection, then inserting, updating, deleting and selecting rows into DataSets. Most tests
''' start from a database built by a helper and read results back through selezione.
''' </summary>
Public Class JobsTests
    <Fact>
    Sub J1_apre_il_database()
        Dim cartella As String = NuovaCartella()
        Dim spedito As String = "spedito_" & Guid.NewGuid().ToString("N") & ".sdf"
        ' The constructor is given, by name, a file made in the program folder through the SQL
        ' Server Compact classes that holds an empty clienti table.
        Dim connessione As New SqlCeConnection("Data Source=" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, spedito))
        connessione.Open()
        Call New SqlCeCommand(TabellaClienti, connessione).ExecuteNonQuery()
        connessione.Close()

        Dim db As New Database.DATABASE(spedito)
        ' Removing the file before connetti shows that the later queries do not read it from the
        ' program folder.
        File.Delete(Path.Combine(AppDomain.CurrentDomain.BaseDirectory, spedito))
        ' The expected path is joined with a backslash, whatever the system separator is.
        Dim base As String = cartella & "\SydeTor\KSAzienda"
        Assert.Equal({base, base, base}, File.ReadAllLines(Path.Combine(cartella, "dicios.dll")))
        Assert.True(Directory.Exists(Path.Combine(cartella, "SydeTor", "KSAzienda", "ARCHIVIO")))
        ' Day, month and year without leading zeros, joined by underscores. The backup name is
        ' this prefix followed by the file name.
        Dim oggi As String = Date.Now.Day & "_" & Date.Now.Month & "_" & Date.Now.Year
        Assert.True(File.Exists(Path.Combine(cartella, "SydeTor", "KSAzienda", "Sicurezza", oggi & spedito)))
        Assert.True(Directory.Exists(Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments), "KSFattura")))

        db.connetti()
        Assert.Equal(ConnectionState.Open, db.connessione.State)
        Assert.Equal(0, db.selezione("nome", "clienti").Tables("clienti").Rows.Count)
        db.disconnetti()
        Assert.Equal(ConnectionState.Closed, db.connessione.State)
    End Sub

    <Fact>
    Sub J2_aggiunge_una_riga()
        Dim db = NuovoDatabase(TabellaClienti)
        db.Inserisci_3("clienti", "ID, nome, citta", 1, "Rossi", "Roma")
        Dim riga = db.selezione("ID, nome, citta", "clienti").Tables("clienti").Rows(0)
        Assert.Equal({"1", "Rossi", "Roma"}, riga.ItemArray.Select(Function(v) CStr(v)).ToArray())
    End Sub

    <Fact>
    Sub J3_modifica_solo_la_riga_scelta()
        Dim db = ConClienti()
        ' Sets nome and citta only where ID is 2, and the other two rows keep their values.
        db.modifica_2("clienti", "nome", "Neri", "citta", "Napoli", "ID", 2)
        Dim dati = db.selezione_orderby("nome, citta", "clienti")
        Assert.Equal("Rossi,Neri,Verdi", Righe(dati, "clienti", "nome"))
        Assert.Equal("Roma,Napoli,Roma", Righe(dati, "clienti", "citta"))
        ' The wide update methods, one value to each column, keyed on a text code of the form numero_progressivo_codice gives.
        For Each n In {76, 162, 196, 223}
            Dim colonne = Enumerable.Range(1, n).Select(Function(i) "c" & i).ToArray()
            Esegui(db, "create table t" & n & " (codice nvarchar(10), " & String.Join(" int, ", colonne) & " int)")
            Esegui(db, "insert into t" & n & " (codice) values ('00001')")
            Esegui(db, "insert into t" & n & " (codice) values ('00002')")
            ' The arguments are the table, then a column and 7 for each column, then the key
            ' column and its code. For 76 columns that makes 155 values.
            Dim argomenti As New List(Of Object) From {"t" & n}
            For Each colonna In colonne
                argomenti.AddRange({colonna, 7})
            Next
            argomenti.AddRange({"codice", "00002"})
            GetType(Database.DATABASE).GetMethod("modifica_" & n).Invoke(db, argomenti.ToArray())
            ' Row 00001 stays empty and row 00002 gets 7, so only the keyed row changes.
            Assert.Equal(",7", Righe(db.selezione("c" & n, "t" & n), "t" & n, "c" & n))
        Next
    End Sub

    <Fact>
    Sub J4_elimina_solo_le_righe_scelte()
        Dim db = ConClienti()
        ' Deletes every Roma row, which leaves Bianchi alone.
        db.elimina_1("clienti", "citta", "Roma")
        Assert.Equal("Bianchi", Righe(db.selezione("nome", "clienti"), "clienti", "nome"))
    End Sub

    <Fact>
    Sub J5_legge_le_righe_in_un_DataSet()
        Dim db = ConClienti()
        Assert.Equal("Rossi,Verdi", Righe(db.selezione_con_where("nome", "clienti", "citta", "Roma"), "clienti", "nome"))
        ' Here the condition is passed whole as text, and True adds a leading Boolean column whose
        ' name is a single space.
        Dim conSpunta = db.selezione_con_where_LIKE_CONTIENE("nome", "clienti", "citta = 'Milano'", True).Tables("clienti")
        Assert.Equal(" ", conSpunta.Columns(0).ColumnName)
        Assert.Equal(GetType(Boolean), conSpunta.Columns(0).DataType)
        Assert.Equal("Bianchi", conSpunta.Rows(0)("nome"))
    End Sub
End Class
