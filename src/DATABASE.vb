Imports System.Data.SqlServerCe
Imports System.Data.SqlClient
Imports System.Data
Imports System.Windows.Forms
Imports System.IO
Imports System.Math
Imports Microsoft.VisualBasic
Imports System.Text.RegularExpressions

Partial Public Class DATABASE
    ''' <summary>
    ''' Finds or creates a SQL Server Compact database file and provides helper queries that fill
    ''' DataSets from it. Each constructor reads three folder paths from a small text file in the
    ''' user's APPDATA folder. When that file's first line is empty, the constructor first writes a
    ''' default folder under ALLUSERSPROFILE into it. It then creates the settings, backup and
    ''' archive folders and copies database files from the executable's folder when they are absent.
    ''' Callers must run connetti before any selezione method, because every query uses connessione.
    ''' Every query method overwrites the shared comando, MioDataAdapter and MioDataSet fields, so
    ''' those fields only reflect the most recent call.
    ''' </summary>
    Public profiloutenti As String = System.Environment.GetEnvironmentVariable("ALLUSERSPROFILE")
    Public nomeapplicazione As String = "KSAzienda"
    Public societaapplicazione As String = "SydeTor"
    ''' <summary>
    ''' Built as SOFTWARE\ followed by the company name and then the application name, the layout of
    ''' a registry subkey path.
    ''' </summary>
    Public pathregistroapplicazione As String = "SOFTWARE\" & societaapplicazione & "\" & nomeapplicazione

    Public nome_database As String
    ''' <summary>
    ''' Holds a default with a trailing backslash, but the constructors overwrite it with the second
    ''' line of the path file, which has no trailing backslash; that is why later concatenations add
    ''' "\ARCHIVIO\" themselves.
    ''' </summary>
    Public percorsocartellaimpostazioni As String = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione & "\"
    Public nomefiledb As String = percorsocartellaimpostazioni & nome_database
    Public nomefiledb_utente As String = ""
    Public nomefiledb_demo As String = percorsocartellaimpostazioni & "dazd.dll"
    ''' <summary>
    ''' connetti replaces this object with a new connection to nomefiledb_utente on every call.
    ''' </summary>
    Public connessione As New SqlCeConnection("Data Source=" & nomefiledb)
    Public comando As SqlCeCommand
    Public MioDataAdapter As SqlCeDataAdapter
    Public MioDataSet As DataSet
    Public MioDatareader As SqlCeDataReader
    Public selezione_demo_o_pagata As String
    ''' <summary>
    ''' The path file is read from and written to directly under this folder by both constructors.
    ''' </summary>
    Public percorsoCartella As String = (System.Environment.GetEnvironmentVariable("APPDATA"))
    Public newfile As String = percorsoCartella & "\Microsoft\"
    Public percorso_elenco_database As String = ""
    Public percorsocartellasicurezza As String = ""
    ''' <summary>
    ''' These three hold the raw lines of the path file: first the database folder, then the archive
    ''' folder, then the backup folder.
    ''' </summary>
    Public percorso_DB As String = ""
    Public percorso_ARCHIVIO As String = ""
    Public percorso_SICUREZZA As String = ""
    ''' <summary>
    ''' Accepts optional digits, an optional single "-", an optional space, an optional "/", then
    ''' optional digits. For example "12-34", "12/34" and "12- /34" match, and so does the empty
    ''' string, because every part is optional.
    ''' </summary>
    Private controlloUserName As New Regex("^([0-9]*\-?\ ?\/?[0-9]*)$")
    Private controlloPassword As New Regex("^([0-9]*\-?\ ?\/?[0-9]*)$")
    Public array_combobox_embedded As String()
    Public array_combobox As String()
    Private comboBoxColumn As DataGridViewComboBoxColumn
    Private comboBoxColumn_where As DataGridViewComboBoxColumn
    Private comboBoxColumn2 As DataGridViewComboBoxColumn
    Private comboBoxColumn_3 As DataGridViewComboBoxColumn
    Private var_Inserisci_Modifica_Cancella As Inserisci_Modifica_Cancella
    Private var_Stampa_PDF As Stampa_PDF
    Private var_Clienti_Fornitori As Clienti_Fornitori
    Private stato_analisi As analisi
    Private stato_stato As Stato
    Private stato_periodo As Periodo
    Public DESIGN As Boolean

    ''' <summary>
    ''' The file name given here is used twice: it names the per-user database under Impostazioni,
    ''' and it names the source file copied from the executable's folder.
    ''' </summary>
    Public Sub New(ByVal _nome_database As String)

        nome_database = _nome_database
        ' Creating an empty path file first keeps the StreamReader below from failing; ReadLine on
        ' an empty file returns Nothing.
        Dim fs4 As New FileInfo(percorsoCartella & "\dicios.dll")
        If (Not fs4.Exists) Then
            Dim p1 As New StreamWriter(percorsoCartella & "\dicios.dll")
            p1.Close()
        End If
        Dim percorso As New StreamReader(percorsoCartella & "\dicios.dll")

        percorso_DB = percorso.ReadLine
        percorso_ARCHIVIO = percorso.ReadLine
        percorso_SICUREZZA = percorso.ReadLine
        percorso.Close()
        ' In Visual Basic, Nothing = "" is True, so both a fresh empty file and an empty first
        ' line lead to the defaults.
        If percorso_DB = "" Then
            percorso_elenco_database = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione
            percorsocartellaimpostazioni = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione
            percorsocartellasicurezza = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione
            ' All three lines get the same default folder. Re-reading the file afterwards makes
            ' the fields hold exactly what is stored on disk.
            Dim p2 As New StreamWriter(percorsoCartella & "\dicios.dll")
            p2.WriteLine(percorso_elenco_database)
            p2.WriteLine(percorsocartellaimpostazioni)
            p2.WriteLine(percorsocartellasicurezza)
            p2.Close()
            Dim p3 As New StreamReader(percorsoCartella & "\dicios.dll")
            percorso_DB = p3.ReadLine
            percorso_ARCHIVIO = p3.ReadLine
            percorso_SICUREZZA = p3.ReadLine
            p3.Close()
        End If
        ' From here on, the first line drives the database folder, the second the archive folder
        ' and the third the backup folder.
        percorso_elenco_database = percorso_DB
        percorsocartellaimpostazioni = percorso_ARCHIVIO
        percorsocartellasicurezza = percorso_SICUREZZA


        ' This constructor only sets the demo file path; only the parameterless constructor copies
        ' that file into place.
        nomefiledb_demo = percorso_elenco_database & "\Impostazioni\defa4.dll"

        nomefiledb_utente = percorso_elenco_database & "\Impostazioni\" & nome_database
        Dim fs As New FileInfo(nomefiledb_demo)
        Dim fs2 As New FileInfo(nomefiledb_utente)
        ' FileInfo.Exists returns False for a directory, so the two folder checks below run on
        ' every construction. CreateDirectory does nothing when the folder already exists.
        Dim fs3 As New FileInfo(percorsocartellaimpostazioni & "\ARCHIVIO\")
        Dim fs4sic As New FileInfo(percorsocartellasicurezza & "\Sicurezza\")

        ' A failure to create the folder or copy the database is rethrown, so the caller is told
        ' the database could not be put in place. Copying with overwrite False never replaces an
        ' existing user file.
        If (Not fs2.Exists) Then
            Try
                Directory.CreateDirectory(percorso_elenco_database & "\Impostazioni\")
                File.Copy(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\" & nome_database, nomefiledb_utente, False)
            Catch ex As Exception
                Throw
            End Try
        End If
        If (Not fs4sic.Exists) Then
            Try
                Directory.CreateDirectory(percorsocartellasicurezza & "\Sicurezza\")
                ' The backup name is day, month and year without zero padding, followed by the
                ' database name; for example day 5 of month 3 gives a name starting with 5_3_.
                ' Because overwrite is False, a second copy on the same day throws, and the empty
                ' Catch ignores it, so each database name gets at most one backup per day.
                File.Copy(percorso_elenco_database & "\Impostazioni\\" & nome_database,
                          percorsocartellasicurezza & "\Sicurezza\" & DateTime.Now.Day & "_" & DateTime.Now.Month & "_" & DateTime.Now.Year & nome_database, False)
            Catch ex As Exception
            End Try
        End If

        If Not fs3.Exists() Then
            Try
                Directory.CreateDirectory(percorsocartellaimpostazioni & "\ARCHIVIO\")
            Catch ex As Exception
            End Try
        End If

        ' This call is not inside a Try, so a failure to create the Documents subfolder propagates
        ' out of the constructor.
        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\KSFattura\") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\KSFattura\")
        End If

    End Sub

    ''' <summary>
    ''' nome_database is never set here and concatenating Nothing gives "", so nomefiledb_utente
    ''' becomes the Impostazioni folder path ending in a backslash. Unlike the other constructor,
    ''' this one also copies the demo file, deletes the source database after copying it, and
    ''' ignores every copy failure.
    ''' </summary>
    Public Sub New()
        Dim percorso_db As String = ""
        Dim percorso_arc As String = ""
        Dim percorso_sic As String = ""

        Dim fs4 As New FileInfo(percorsoCartella & "\dicios.dll")
        If (Not fs4.Exists) Then
            Dim p As New StreamWriter(percorsoCartella & "\dicios.dll")
            p.Close()
        End If
        Dim percorso As New StreamReader((percorsoCartella & "\dicios.dll"))


        percorso_db = percorso.ReadLine
        percorso_arc = percorso.ReadLine
        percorso_sic = percorso.ReadLine
        percorso.Close()


        If percorso_db = "" Then
            percorso_elenco_database = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione
            percorsocartellaimpostazioni = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione
            percorsocartellasicurezza = profiloutenti & "\" & societaapplicazione & "\" & nomeapplicazione

            Dim p2 As New StreamWriter(percorsoCartella & "\dicios.dll")
            p2.WriteLine(percorso_elenco_database)
            p2.WriteLine(percorsocartellaimpostazioni)
            p2.WriteLine(percorsocartellasicurezza)
            p2.Close()
            Dim p3 As New StreamReader(percorsoCartella & "\dicios.dll")
            percorso_db = p3.ReadLine
            percorso_arc = p3.ReadLine
            percorso_sic = p3.ReadLine
            p3.Close()
        End If

        percorso_elenco_database = percorso_db
        percorsocartellaimpostazioni = percorso_arc
        percorsocartellasicurezza = percorso_sic
        nomefiledb_demo = percorso_elenco_database & "\Impostazioni\defa4.dll"
        nomefiledb_utente = percorso_elenco_database & "\Impostazioni\" & nome_database

        Dim fs As New FileInfo(nomefiledb_demo)
        Dim fs2 As New FileInfo(nomefiledb_utente)
        Dim fs3 As New FileInfo(percorsocartellaimpostazioni & "\ARCHIVIO\")
        Dim fs4sic As New FileInfo(percorsocartellasicurezza & "\Sicurezza\")

        If (Not fs2.Exists) Then
            Try
                Directory.CreateDirectory(percorso_elenco_database & "\Impostazioni\")
                ' Overwrite is True, and the source in the executable's folder is deleted once the
                ' copy succeeds, so a later run finds nothing there to copy.
                File.Copy(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\" & nome_database, nomefiledb_utente, True)
                File.Delete(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\" & nome_database)
            Catch ex As Exception
            End Try
        End If
        If (Not fs.Exists) Then
            Try
                Directory.CreateDirectory(percorso_elenco_database & "\Impostazioni\")
                ' The demo file comes from the executable's folder and is copied only when it is
                ' missing at nomefiledb_demo.
                File.Copy(IO.Path.GetDirectoryName(System.Reflection.Assembly.GetExecutingAssembly().Location) & "\defa4.dll", nomefiledb_demo, True)
            Catch ex As Exception
            End Try
        End If
        If (Not fs4sic.Exists) Then
            Try
                Directory.CreateDirectory(percorsocartellasicurezza & "\Sicurezza\")
                ' Backups are named backup_ plus day_month_year with a .ksg extension. Overwrite
                ' True means a later run on the same day replaces that day's backup instead of
                ' failing.
                File.Copy(percorso_elenco_database & "\Impostazioni\\" & nome_database, percorsocartellasicurezza & "\Sicurezza\\backup_" & DateTime.Now.Day & "_" & DateTime.Now.Month & "_" & DateTime.Now.Year & ".ksg", True)
            Catch ex As Exception
            End Try
        End If


        If (Not fs3.Exists) Then
            Try
                Directory.CreateDirectory(percorsocartellaimpostazioni & "\ARCHIVIO\")
            Catch ex As Exception
            End Try
        End If

        If Not Directory.Exists(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\KSFattura\") Then
            Directory.CreateDirectory(Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments) & "\KSFattura\")
        End If

    End Sub

    ''' <summary>
    ''' Each call builds a new connection. If Open raises SqlCeInvalidDatabaseFormatException, the
    ''' file is upgraded in place with SqlCeEngine.Upgrade and Open is tried once more; a second
    ''' failure propagates to the caller.
    ''' </summary>
    Public Sub connetti()

        connessione = New SqlCeConnection("Data Source=" & nomefiledb_utente)
        Try
            If connessione.State = ConnectionState.Closed Then connessione.Open()
        Catch ex As System.Data.SqlServerCe.SqlCeInvalidDatabaseFormatException
            Using engine As New SqlCeEngine("Data Source=" & nomefiledb_utente)
                engine.Upgrade("Data Source=" & nomefiledb_utente)
            End Using
            If connessione.State = ConnectionState.Closed Then connessione.Open()
        End Try

    End Sub

    ''' <summary>
    ''' Closes only an open connection; calling it while closed does nothing.
    ''' </summary>
    Public Sub disconnetti()
        Try
            If connessione.State = ConnectionState.Open Then connessione.Close()
        Catch ex As System.Data.SqlServerCe.SqlCeInvalidDatabaseFormatException
            Using engine As New SqlCeEngine("Data Source=" & nomefiledb_utente)
                engine.Upgrade("Data Source=" & nomefiledb_utente)
            End Using
            If connessione.State = ConnectionState.Open Then connessione.Close()
        End Try
    End Sub

    ''' <summary>
    ''' Results go into a table named "elenco". When the flag is True, a Boolean column named with a
    ''' single space is inserted at position 0, for example as a checkbox column in a grid. Its
    ''' cells are DBNull until they are set.
    ''' </summary>
    Public Function selezione(ByVal elenco_colonne As String, ByVal nometabella As String, ByVal colonna_chk_visibile As Boolean) As DataSet


        ' The column list and table name are inserted as raw text, so the caller must pass valid
        ' SQL fragments.
        comando = New SqlCeCommand("select " & elenco_colonne & " FROM " & nometabella & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")
        If colonna_chk_visibile Then
            MioDataSet.Tables("elenco").Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If

        Return MioDataSet
    End Function

    ''' <summary>
    ''' The result table is named after nometabella, so callers read it with Tables(nometabella).
    ''' </summary>
    Public Function selezione(ByVal elenco_colonne As String, ByVal nometabella As String) As DataSet


        comando = New SqlCeCommand("select " & elenco_colonne & " FROM " & nometabella & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet
    End Function

    ''' <summary>
    ''' Rows are sorted by ID, so the table must have an ID column or the query fails.
    ''' </summary>
    Public Function selezione_orderby(ByVal elenco_colonne As String, ByVal nometabella As String) As DataSet


        comando = New SqlCeCommand("select " & elenco_colonne & " FROM " & nometabella & " order by ID", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet
    End Function
    ''' <summary>
    ''' Same query as the two-argument selezione, but the result table is named "elenco".
    ''' </summary>
    Public Function selezione_embedded(ByVal elenco_colonne As String, ByVal nometabella As String) As DataSet


        comando = New SqlCeCommand("select " & elenco_colonne & " FROM " & nometabella & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")

        Return MioDataSet
    End Function

    Public Function selezione_con_where_con_dataset(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String) As DataSet


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@ID_titolare", connessione)
        comando.Parameters.AddWithValue("@ID_titolare", If(ID_titolare, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet
    End Function

    ''' <summary>
    ''' resto_query follows WHERE verbatim, for example "Nome LIKE '%abc%'". The leading Boolean
    ''' column is always added.
    ''' </summary>
    Public Function selezione_con_where_LIKE_CONTIENE_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String) As DataSet


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")
        MioDataSet.Tables("elenco").Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        Return MioDataSet


    End Function
    ''' <summary>
    ''' No WHERE keyword is added, so resto_query must carry its own clauses, such as "WHERE ..." or
    ''' "ORDER BY ...". The result table is named "elenco2".
    ''' </summary>
    Public Function selezione_LIKE_CONTIENE_embedded_senza_colonna_chk(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String) As DataSet


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco2")

        Return MioDataSet


    End Function

    ''' <summary>
    ''' The Tables(nometabella) lookup works because Fill named the table after nometabella.
    ''' </summary>
    Public Function selezione_con_where_LIKE_CONTIENE(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String) As DataSet


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        Return MioDataSet
    End Function

    ''' <summary>
    ''' Same as the three-argument version, except that the leading Boolean column is added only
    ''' when colonnacheckbox is True.
    ''' </summary>
    Public Function selezione_con_where_LIKE_CONTIENE(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String, ByVal colonnacheckbox As Boolean) As DataSet


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        If colonnacheckbox Then
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If

        Return MioDataSet
    End Function
    ''' <summary>
    ''' Has no declared return type, so it returns Object that holds a DataSet. Its table is named
    ''' after nometabella and always starts with the Boolean column.
    ''' </summary>
    Public Function selezione_con_where_LIKE_INIZIA(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String)


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)

        Return MioDataSet


    End Function

    ''' <summary>
    ''' Returns the row count, not the DataSet. select_inner must be a complete SELECT. For example,
    ''' "SELECT * FROM T", "WHERE X=1" and "Nome" build "SELECT * FROM T WHERE X=1 order by Nome
    ''' ASC".
    ''' </summary>
    Public Function selezione_con_where_orderby_embedded(ByVal select_inner As String, ByVal where_inner As String, ByVal orderby As String)


        comando = New SqlCeCommand("" & select_inner & " " & where_inner & " order by " & orderby & " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")

        Dim trovato As Integer
        Try
            trovato = MioDataSet.Tables("elenco").Rows.Count
            Return trovato
        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' The two fragments are joined with one space and run unchanged, so where_inner may be empty
    ''' or hold any trailing clause.
    ''' </summary>
    Public Function selezione_con_where_embedded(ByVal select_inner As String, ByVal where_inner As String)


        comando = New SqlCeCommand("" & select_inner & " " & where_inner & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")

        Return MioDataSet
    End Function

    ''' <summary>
    ''' Same parameter binding as selezione_con_where_con_dataset, but the result table is named
    ''' "elenco".
    ''' </summary>
    Public Function selezione_con_where_embedded_2(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@ID_titolare", connessione)
        comando.Parameters.AddWithValue("@ID_titolare", If(ID_titolare, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")

        Return MioDataSet
    End Function

    ''' <summary>
    ''' Same as selezione_con_where_con_dataset, but the return type is undeclared (Object).
    ''' </summary>
    Public Function selezione_con_where(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@ID_titolare", connessione)
        comando.Parameters.AddWithValue("@ID_titolare", If(ID_titolare, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet
    End Function

    ''' <summary>
    ''' "order by ID" is appended after the bound parameter, so the table needs an ID column.
    ''' </summary>
    Public Function selezione_con_where_orderby(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@ID_titolare order by ID", connessione)
        comando.Parameters.AddWithValue("@ID_titolare", If(ID_titolare, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet
    End Function

End Class
