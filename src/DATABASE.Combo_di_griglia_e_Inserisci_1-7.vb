Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Partial Public Class DATABASE

    ''' <summary>
    ''' Turns every result of the reader into its own DataTable, in the order the results arrive,
    ''' and returns them in one DataSet. The tables are added without a name, so the DataSet names
    ''' them Table1, Table2 and so on.
    ''' </summary>
    Private Function datareader2dataset(ByVal readerorigine As SqlCeDataReader) As DataSet

        'Crea un oggetto DataSet che conterrà un DataTable per ogni risultato (tabella)
        'contenuto all'interno del DataReader "sorgente" passato come parametro.
        Dim dset As New DataSet()
        Dim schema, dTable As DataTable
        Dim i As Integer
        Dim riga As DataRow
        Dim colonna As DataColumn

        ' Do ... Loop While handles the current result before NextResult is first called, so the
        ' first result is never skipped. Each result is fully read before moving on.
        Do
            'Recupera le metainformazioni (schemi) sull'ennesimo risultato (ennesima
            'tabella) restituito all'interno del DataReader "sorgente".
            schema = readerorigine.GetSchemaTable()
            dTable = New DataTable()

            If schema IsNot Nothing Then
                'Se il metodo GetSchemaTable restituisce "qualcosa"
                'vuol dire che si tratta di un batch di comandi SELECT,
                'QUINDI CREA IL LAYOUT DELLA DATATABLE IN BASE
                'ALLO SCHEMA RESTITUITO DALLA SELECT (come se si
                'trattasse di popolare una datatable in base ad una TABLE
                'esistente nel database (con tanto di vincoli ad esempio))
                Dim nomecolonna As String
                For Each riga In schema.Rows
                    ' Column names come straight from the schema. Two result columns with the same
                    ' name make Columns.Add throw, so a query must alias repeated names.
                    nomecolonna = CType(riga("ColumnName"), String)
                    'Devo aggiungere manualmente le colonne, perchè 'sta roba
                    'non mi prevede di passare come parametro uno schema.
                    'SEGUE ESEMPIO IN RETE: viene assegnato il tipo alla colonna e come
                    'unico parametro viene passato il tipo della colonna.
                    'ESPANDO LA PROPERTY "DataType" DELL'OGGETTO schema.Rows(i)
                    'PER CONOSCERE IL TIPO DELLA COLONNA E POPOLO IL LAYOUT DELLA NUOVA
                    'DATATABLE (ExtractProductInfo = riga dell'oggetto schema)
                    colonna = New DataColumn(nomecolonna, riga("DataType") _
                        )
                    dTable.Columns.Add(colonna)
                Next
                'Aggiungo la datatable (o presunta tale per il momento :-)) al dataset.
                dset.Tables.Add(dTable)

                While (readerorigine.Read())
                    riga = dTable.NewRow
                    ' Values are copied by ordinal, which matches because the columns were added
                    ' in schema order. NULLs arrive as DBNull.Value and are stored that way.
                    For i = 0 To readerorigine.FieldCount - 1
                        riga(i) = readerorigine(i)
                    Next
                    dTable.Rows.Add(riga)
                End While

            Else 'Se il GetSchemaTable restituisce NOTHING, vuol dire che non si tratta
                '                'di una vera e propria tabella, ma di un RecordsAff (ad esempio
                'INSERT, DELETE,...), altrimenti sarei finito in una situazione analoga
                'ad un DataReader generato da una SELECT, che restituisce lo schema
                'della tabella (colonne), ma che non restituisce affatto il numero
                'di Row aff.
                'QUINDI, POPOLO LA TABELLA SOLO CON UNA COLONNA NOMINATA RowsAff
                'e con una riga per passare il valore dell'eventuale INSERT DELETE...

                colonna = New DataColumn("RowsAff")
                ' The column is created without a type, so it holds strings. A count of 3 is
                ' stored as "3", and readers of RowsAff must convert it back.
                dTable.Columns.Add(colonna)
                dset.Tables.Add(dTable)

                riga = dTable.NewRow
                ' A result without a schema gives a one-row table holding the reader's
                ' RecordsAffected.
                riga(0) = readerorigine.RecordsAffected
                'Aggiunge la nuova riga e la relativa tabella al dataset.
                dTable.Rows.Add(riga)
            End If
        Loop While readerorigine.NextResult
        'Restituisce un dataset che contiene n tabelle
        'quanti erano gli insiemi di elementi restituite all'interno
        'del DataReader sorgente.
        Return dset
    End Function

    ''' <summary>
    ''' Same conversion as datareader2dataset, and the same rules about names, ordinals and RowsAff
    ''' apply.
    ''' </summary>
    Private Function datareader2dataset_XML(ByVal readerorigine As SqlCeDataReader) As DataSet

        'Crea un oggetto DataSet che conterrà un DataTable per ogni risultato (tabella)
        'contenuto all'interno del DataReader "sorgente" passato come parametro.
        Dim dset As New DataSet()
        Dim schema, dTable As DataTable
        Dim i As Integer
        Dim riga As DataRow
        Dim colonna As DataColumn

        Do
            'Recupera le metainformazioni (schemi) sull'ennesimo risultato (ennesima
            'tabella) restituito all'interno del DataReader "sorgente".
            schema = readerorigine.GetSchemaTable()
            dTable = New DataTable()

            If schema IsNot Nothing Then
                'Se il metodo GetSchemaTable restituisce "qualcosa"
                'vuol dire che si tratta di un batch di comandi SELECT,
                'QUINDI CREA IL LAYOUT DELLA DATATABLE IN BASE
                'ALLO SCHEMA RESTITUITO DALLA SELECT (come se si
                'trattasse di popolare una datatable in base ad una TABLE
                'esistente nel database (con tanto di vincoli ad esempio))
                Dim nomecolonna As String
                For Each riga In schema.Rows
                    nomecolonna = CType(riga("ColumnName"), String)
                    'Devo aggiungere manualmente le colonne, perchè 'sta roba
                    'non mi prevede di passare come parametro uno schema.
                    'SEGUE ESEMPIO IN RETE: viene assegnato il tipo alla colonna e come
                    'unico parametro viene passato il tipo della colonna.
                    'ESPANDO LA PROPERTY "DataType" DELL'OGGETTO schema.Rows(i)
                    'PER CONOSCERE IL TIPO DELLA COLONNA E POPOLO IL LAYOUT DELLA NUOVA
                    'DATATABLE (ExtractProductInfo = riga dell'oggetto schema)
                    colonna = New DataColumn(nomecolonna, riga("DataType") _
                        )
                    dTable.Columns.Add(colonna)
                Next
                'Aggiungo la datatable (o presunta tale per il momento :-)) al dataset.
                dset.Tables.Add(dTable)

                While (readerorigine.Read())
                    riga = dTable.NewRow
                    For i = 0 To readerorigine.FieldCount - 1
                        riga(i) = readerorigine(i)
                    Next
                    dTable.Rows.Add(riga)
                End While

            Else 'Se il GetSchemaTable restituisce NOTHING, vuol dire che non si tratta
                '                'di una vera e propria tabella, ma di un RecordsAff (ad esempio
                'INSERT, DELETE,...), altrimenti sarei finito in una situazione analoga
                'ad un DataReader generato da una SELECT, che restituisce lo schema
                'della tabella (colonne), ma che non restituisce affatto il numero
                'di Row aff.
                'QUINDI, POPOLO LA TABELLA SOLO CON UNA COLONNA NOMINATA RowsAff
                'e con una riga per passare il valore dell'eventuale INSERT DELETE...

                colonna = New DataColumn("RowsAff")
                dTable.Columns.Add(colonna)
                dset.Tables.Add(dTable)

                riga = dTable.NewRow
                riga(0) = readerorigine.RecordsAffected
                'Aggiunge la nuova riga e la relativa tabella al dataset.
                dTable.Rows.Add(riga)
            End If
        Loop While readerorigine.NextResult
        'Restituisce un dataset che contiene n tabelle
        'quanti erano gli insiemi di elementi restituite all'interno
        'del DataReader sorgente.
        Return dset
    End Function

    ''' <summary>
    ''' Fills the item list of a combo column with the values of one column, in ascending order. The
    ''' column and table names must be valid SQL identifiers, because they go into the command text
    ''' as given. The connection must already be open for ExecuteReader.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nometabella As String)

        ' The named column must exist and be a DataGridViewComboBoxColumn. Otherwise this line or
        ' the Clear call throws, before the Try is reached. Clearing first makes a repeated call
        ' replace the list instead of adding to it.
        comboBoxColumn = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        ' Errors from the query or the read are rethrown by the Catch below. The list keeps
        ' whatever was added before the error.
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + " FROM " & nometabella & " order by " & nomecolonna_valore & " ASC", connessione)
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    ' Cells in this column must hold one of these values. A cell value missing
                    ' from Items makes the grid raise its DataError event.
                    comboBoxColumn.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Items get only the values of nomecolonna_valore, sorted ascending, as in the single-column
    ''' version.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_2_colonne(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nomecolonna2 As String, ByVal nometabella As String)

        comboBoxColumn = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + "," + nomecolonna2 + " FROM " & nometabella & " order by " & nomecolonna_valore & " ASC", connessione)
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    comboBoxColumn.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub


    ''' <summary>
    ''' Lists only rows whose nomecolonna_con_where equals ID_titolare. The value travels as a
    ''' parameter, while the column and table names go into the text.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_where(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)

        ' comboBoxColumn_where is shared with the method below, and each call points it at the
        ' column being filled.
        comboBoxColumn_where = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn_where.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore order by " & nomecolonna_valore & " ASC", connessione)
            ' A Nothing ID is sent as the empty string, so the parameter always carries a value
            ' and matches rows whose column is empty. Rows where the column is NULL never match,
            ' because a comparison with NULL is not true.
            comando.Parameters.AddWithValue("@valore", If(ID_titolare, ""))
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    comboBoxColumn_where.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' Opposite filter: every row whose nomecolonna_con_where differs from ID_titolare.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_wherediverso(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)

        comboBoxColumn_where = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn_where.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + " FROM " & nometabella & " where " & nomecolonna_con_where & " <>@valore order by " & nomecolonna_valore & " ASC", connessione)
            ' A Nothing ID becomes the empty string here too. Rows where the column is NULL are
            ' left out, because <> with NULL is not true either.
            comando.Parameters.AddWithValue("@valore", If(ID_titolare, ""))
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    comboBoxColumn_where.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    ''' Each item is the text of the first three columns joined by " / ". For example, A1, B2 and C3
    ''' give "A1 / B2 / C3". Cell values must equal that whole joined text.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_2(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nomecolonna_valore_2 As String, ByVal nomecolonna_valore_3 As String, ByVal nometabella As String, ByVal nomecolonna_valore_4 As String)

        comboBoxColumn2 = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn2.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        ' There is no Try here, so a bad name or a closed connection throws to the caller. In that
        ' case the items stay cleared.
        comando = New SqlCeCommand("select " + nomecolonna_valore + "," + nomecolonna_valore_2 + "," + nomecolonna_valore_3 + "," + nomecolonna_valore_4 + " FROM " & nometabella & " order by " & nomecolonna_valore & " ASC", connessione)
        reader = comando.ExecuteReader()
        Using reader
            While reader.Read()
                comboBoxColumn2.Items.Add(reader(nomecolonna_valore) & " / " & reader(nomecolonna_valore_2) & " / " & reader(nomecolonna_valore_3))
            End While
            reader.Close()
        End Using
    End Sub

    ''' <summary>
    ''' Binds the column to a DataTable instead of filling Items. Cells show nomecolonna_valore and
    ''' store the value of the ID column, so the values in the grid must be IDs.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_3(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByRef dset As DataSet, ByVal nomecolonna_valore As String, ByVal ID As String, ByVal nometabella As String)

        comboBoxColumn_3 = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)
        comando = New SqlCeCommand("select " + nomecolonna_valore + "," + ID + " FROM " & nometabella & " order by " & nomecolonna_valore & " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet()
        ' Fill opens the connection if it is closed and returns it to the state it found. The
        ' DataSet is new on each call, so a column bound earlier keeps its own table named
        ' "soggetti".
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        comboBoxColumn_3.DataSource = MioDataSet.Tables("soggetti")
        comboBoxColumn_3.DisplayMember = nomecolonna_valore
        ' Set ValueMember and DisplayMember to columns present in the selected table, or the
        ' binding fails.
        comboBoxColumn_3.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Returns one table whose columns are nomecolonna1, nomecolonna_2 and ID_value, in that order,
    ''' sorted by the first.
    ''' </summary>
    Public Function popola_dataset_dgv(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna_2 As String, ByVal ID_value As String) As DataSet
        Dim ds As New DataSet()
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna_2 & "," & ID_value & " FROM " & nometabella & " order by " & nomecolonna1 & " ASC", connessione)
        Using reader As SqlCeDataReader = comando.ExecuteReader()
            ' The conversion must finish inside the Using, because the reader is disposed at End
            ' Using.
            ds = datareader2dataset_DGV(reader)
        End Using
        Return ds
    End Function

    ''' <summary>
    ''' Same conversion as datareader2dataset, and the same rules about names, ordinals and RowsAff
    ''' apply.
    ''' </summary>
    Private Function datareader2dataset_DGV(ByVal readerorigine As SqlCeDataReader) As DataSet

        'Crea un oggetto DataSet che conterrà un DataTable per ogni risultato (tabella)
        'contenuto all'interno del DataReader "sorgente" passato come parametro.
        Dim dset As New DataSet()
        Dim schema, dTable As DataTable
        Dim i As Integer
        Dim riga As DataRow
        Dim colonna As DataColumn

        Do
            'Recupera le metainformazioni (schemi) sull'ennesimo risultato (ennesima
            'tabella) restituito all'interno del DataReader "sorgente".
            schema = readerorigine.GetSchemaTable()
            dTable = New DataTable()

            If schema IsNot Nothing Then
                'Se il metodo GetSchemaTable restituisce "qualcosa"
                'vuol dire che si tratta di un batch di comandi SELECT,
                'QUINDI CREA IL LAYOUT DELLA DATATABLE IN BASE
                'ALLO SCHEMA RESTITUITO DALLA SELECT (come se si
                'trattasse di popolare una datatable in base ad una TABLE
                'esistente nel database (con tanto di vincoli ad esempio))
                Dim nomecolonna As String
                For Each riga In schema.Rows
                    nomecolonna = CType(riga("ColumnName"), String)
                    'Devo aggiungere manualmente le colonne, perchè 'sta roba
                    'non mi prevede di passare come parametro uno schema.
                    'SEGUE ESEMPIO IN RETE: viene assegnato il tipo alla colonna e come
                    'unico parametro viene passato il tipo della colonna.
                    'ESPANDO LA PROPERTY "DataType" DELL'OGGETTO schema.Rows(i)
                    'PER CONOSCERE IL TIPO DELLA COLONNA E POPOLO IL LAYOUT DELLA NUOVA
                    'DATATABLE (ExtractProductInfo = riga dell'oggetto schema)
                    colonna = New DataColumn(nomecolonna, riga("DataType") _
                        )
                    dTable.Columns.Add(colonna)
                Next
                'Aggiungo la datatable (o presunta tale per il momento :-)) al dataset.
                dset.Tables.Add(dTable)

                While (readerorigine.Read())
                    riga = dTable.NewRow
                    For i = 0 To readerorigine.FieldCount - 1
                        riga(i) = readerorigine(i)
                    Next
                    dTable.Rows.Add(riga)
                End While

            Else 'Se il GetSchemaTable restituisce NOTHING, vuol dire che non si tratta
                '                'di una vera e propria tabella, ma di un RecordsAff (ad esempio
                'INSERT, DELETE,...), altrimenti sarei finito in una situazione analoga
                'ad un DataReader generato da una SELECT, che restituisce lo schema
                'della tabella (colonne), ma che non restituisce affatto il numero
                'di Row aff.
                'QUINDI, POPOLO LA TABELLA SOLO CON UNA COLONNA NOMINATA RowsAff
                'e con una riga per passare il valore dell'eventuale INSERT DELETE...

                colonna = New DataColumn("RowsAff")
                dTable.Columns.Add(colonna)
                dset.Tables.Add(dTable)

                riga = dTable.NewRow
                riga(0) = readerorigine.RecordsAffected
                'Aggiunge la nuova riga e la relativa tabella al dataset.
                dTable.Rows.Add(riga)
            End If
        Loop While readerorigine.NextResult
        'Restituisce un dataset che contiene n tabelle
        'quanti erano gli insiemi di elementi restituite all'interno
        'del DataReader sorgente.
        Return dset
    End Function
    ''' <summary>
    ''' One item per distinct value among the rows that match the filter. GROUP BY on the only
    ''' selected column acts as DISTINCT.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_GROUP_BY_embedded(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nometabella As String, ByVal primo_condizione As String, ByVal primo_cond As String)

        comboBoxColumn = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + " FROM " & nometabella & " where " & primo_condizione & " =@valore GROUP BY " & nomecolonna_valore & " order by " & nomecolonna_valore & " ASC", connessione)
            ' Nothing becomes the empty string, and rows with NULL in the filter column never
            ' match.
            comando.Parameters.AddWithValue("@valore", If(primo_cond, ""))
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    comboBoxColumn.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub
    ''' <summary>
    ''' One item per distinct value in the whole table. NULLs form a single group, so they add at
    ''' most one item.
    ''' </summary>
    Public Sub popolacombobox_di_un_datagridview_GROUP_BY(ByRef oggetto_datagridview As DataGridView, ByVal nome_colonna_cmbbox_ As String, ByVal nomecolonna_valore As String, ByVal nometabella As String)

        comboBoxColumn = CType((oggetto_datagridview.Columns(nome_colonna_cmbbox_)), DataGridViewComboBoxColumn)

        ' Clear all items. 
        comboBoxColumn.Items.Clear()

        ' Add rows of codes. 
        Dim reader As SqlCeDataReader
        Try
            comando = New SqlCeCommand("select " + nomecolonna_valore + " FROM " & nometabella & " GROUP BY " & nomecolonna_valore & " order by " & nomecolonna_valore & " ASC", connessione)
            reader = comando.ExecuteReader()
            Using reader
                While reader.Read()
                    comboBoxColumn.Items.Add(reader(nomecolonna_valore))
                End While
                reader.Close()
            End Using
        Catch ex As Exception
            Throw
        End Try

    End Sub


    Public Property TipoInserisci_Modifica_Cancella() As Inserisci_Modifica_Cancella
        Get
            Return var_Inserisci_Modifica_Cancella
        End Get
        Set(ByVal value As Inserisci_Modifica_Cancella)
            var_Inserisci_Modifica_Cancella = value
        End Set
    End Property

    Public Property TipoStampa_PDF() As Stampa_PDF
        Get
            Return var_Stampa_PDF
        End Get
        Set(ByVal value As Stampa_PDF)
            var_Stampa_PDF = value
        End Set
    End Property

    Public Property TipoClienti_Fornitori() As Clienti_Fornitori
        Get
            Return var_Clienti_Fornitori
        End Get
        Set(ByVal value As Clienti_Fornitori)
            var_Clienti_Fornitori = value
        End Set
    End Property

    Public Sub Inserisci_1(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1)"
        ' AddWithValue takes the parameter type from the runtime type of the value. Pass values
        ' already of the column's type.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' The select text given to the constructor never runs, because CommandText is replaced
        ' before execution.
        comando.CommandText = sqlins
        ' A failed insert, such as a constraint violation, throws to the caller, because there is
        ' no Try here.
        comando.ExecuteNonQuery()
    End Sub
    Public Sub Inserisci_2(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
    Public Sub Inserisci_3(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        ' This call declares its own comando, so the shared field keeps the previous command.
        Dim comando As New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
    Public Sub Inserisci_4(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' The same positional rule applies: five column names for five parameters, in order.
    ''' </summary>
    Public Sub Inserisci_5(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
    Public Sub Inserisci_6(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
    Public Sub Inserisci_7(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object)
        Dim strSQL As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strSQL, connessione)
        Dim sqlins As String
        sqlins = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7)"
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.CommandText = sqlins
        comando.ExecuteNonQuery()
    End Sub
End Class
