' Does what the calling program does: opens the database named on the command line, makes a
' table, adds, changes, reads and deletes rows, and prints a report of the current year.
Module Program
    Sub Main(ByVal args As String())
        Dim db As New Database.DATABASE(args(0))
        db.connetti()
        Dim crea As New SqlCeCommand("create table clienti (ID int, nome nvarchar(50), data nvarchar(10), importo int)", db.connessione)
        crea.ExecuteNonQuery()

        Dim oggi As String = Date.Today.Day & "/" & Date.Today.Month & "/" & Date.Today.Year
        db.Inserisci_4("clienti", "ID, nome, data, importo", 1, "Rossi", oggi, 100)
        db.Inserisci_4("clienti", "ID, nome, data, importo", 2, "Bianchi", "15/6/" & (Date.Today.Year - 1), 200)
        db.modifica_1("clienti", "nome", "Verdi", "ID", 1)
        Stampa("Rows:", db.selezione("ID, nome, data, importo", "clienti"))

        db.elimina_1("clienti", "ID", 2)
        Stampa("After deleting ID 2:", db.selezione("ID, nome, data, importo", "clienti"))

        db.cambia_periodo(Periodo.anno_corrente)
        Stampa("Current year:", db.gestisci_dati_temporali("data", "", "", "ID, nome, data, importo", "clienti", "1 = 1", "", False, ""))
        db.disconnetti()
    End Sub

    Sub Stampa(ByVal titolo As String, ByVal dati As DataSet)
        Console.WriteLine(titolo)
        For Each riga As DataRow In dati.Tables(0).Rows
            Console.WriteLine("  " & String.Join(" | ", riga.ItemArray))
        Next
    End Sub
End Module
