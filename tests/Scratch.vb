<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

' A DATABASE on a scratch folder, as the calling program builds it, with one table of its own.
Module Scratch
    ''' <summary>
    ''' This is the customer table used by most tests. It includes citta so NULL and empty strings
    ''' can be stored.
    ''' </summary>
    Public Const TabellaClienti As String = "create table clienti (ID int, nome nvarchar(50), citta nvarchar(50))"

    ''' <summary>
    ''' Each call creates a unique temp folder and points ALLUSERSPROFILE and APPDATA at it. These
    ''' variables are process-wide, and the assembly attribute runs tests one at a time, so tests do
    ''' not share folders.
    ''' </summary>
    Function NuovaCartella() As String
        Dim cartella As String = Path.Combine(Path.GetTempPath(), "dbtest_" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(cartella)
        Environment.SetEnvironmentVariable("ALLUSERSPROFILE", cartella)
        Environment.SetEnvironmentVariable("APPDATA", cartella)
        Return cartella
    End Function

    ' The program ships its database beside itself; here an empty one, made where it is missing.
    Function NuovoDatabase(ByVal creaTabella As String) As Database.DATABASE
        NuovaCartella()
        ' Open throws here if prova.sdf beside the test binaries cannot be opened, before any
        ' DATABASE is built.
        Dim spedito As New SqlCeConnection("Data Source=" & Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "prova.sdf"))
        spedito.Open()
        spedito.Close()
        Dim db As New Database.DATABASE("prova.sdf")
        ' connetti runs before Esegui, because Esegui uses db.connessione directly.
        db.connetti()
        Esegui(db, creaTabella)
        Return db
    End Function

    Function ConClienti() As Database.DATABASE
        Dim db = NuovoDatabase(TabellaClienti)
        db.Inserisci_3("clienti", "ID, nome, citta", 1, "Rossi", "Roma")
        db.Inserisci_3("clienti", "ID, nome, citta", 2, "Bianchi", "Milano")
        db.Inserisci_3("clienti", "ID, nome, citta", 3, "Verdi", "Roma")
        Return db
    End Function

    Sub Esegui(ByVal db As Database.DATABASE, ByVal sql As String)
        ' ExecuteNonQuery needs db.connessione to be open.
        Call New SqlCeCommand(sql, db.connessione).ExecuteNonQuery()
    End Sub

    Function Righe(ByVal dati As DataSet, ByVal tabella As String, ByVal colonna As String) As String
        ' Values are joined with commas in row order. Convert.ToString turns DBNull into "", so a
        ' NULL appears as an empty entry between commas.
        Return String.Join(",", dati.Tables(tabella).Rows.Cast(Of DataRow).Select(Function(r) Convert.ToString(r(colonna))))
    End Function
End Module
