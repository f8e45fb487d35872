' Builds SQL Server CE queries from caller-supplied table and column names, binds the compared
' values as parameters through aggiungi_parametro, and then fills a ComboBox, returns a DataSet or
' returns one cell as text. Every method works through the class-wide comando, MioDatareader,
' MioDataAdapter and MioDataSet fields, so each call replaces what the previous call left there
' and calls must not overlap. The ComboBox routines open and close the connection with connetti
' and disconnetti around each reader. The DataSet routines leave that to the adapter's Fill, which
' opens a closed connection and closes it again afterwards. The single-value routines read cell
' (0,0) of the filled table, and their variants differ mainly in the value they return when that
' cell is absent.
Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Partial Public Class DATABASE


    ''' <summary>
    ''' Adds one named parameter to the current comando, so every call here must come after the New
    ''' SqlCeCommand it belongs to.
    ''' </summary>
    Private Sub aggiungi_parametro(ByVal nome As String, ByVal valore As Object)
        ' Every value is bound as a string, whatever its type. An Integer 42 becomes "42" and
        ' Nothing becomes "", so the database compares it against the column by converting the
        ' text.
        comando.Parameters.AddWithValue(nome, Convert.ToString(valore))
    End Sub

  
    ''' <summary>
    ''' Fills the ComboBox with column 1 and fills array_combobox_embedded with column 2, making a
    ''' parallel array in which element i is the hidden value for Items(i). A caller looks up the
    ''' selected entry's key as array_combobox_embedded(SelectedIndex).
    ''' </summary>
    Public Sub selezione_con_where_classico_embedded(ByRef nomecombobox As ComboBox, ByVal nome_colonna_1 As String, ByVal nome_colonna_2 As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)
        ' The text and items are cleared first, so a repeated call shows only the rows for the new
        ' ID_titolare and not rows left from earlier calls.
        nomecombobox.ResetText()
        nomecombobox.Items.Clear()
        connetti()
        ' Only the compared value is a parameter. The column and table names are pasted into the
        ' SQL text, so they must be valid identifiers in this database.
        comando = New SqlCeCommand("select " & nome_colonna_1 & ", " & nome_colonna_2 & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)

        ' First pass: only column 1 is read here, and the item count decides the size of the
        ' array.
        MioDatareader = comando.ExecuteReader
        While MioDatareader.Read
            nomecombobox.Items.Add(MioDatareader(nome_colonna_1))
        End While
        disconnetti()
        ' The array is sized from the item count, so 3 rows gives indexes 0 to 2. With no rows,
        ' ReDim(-1) gives an empty array, and the second loop then writes nothing.
        ReDim array_combobox_embedded(nomecombobox.Items.Count - 1)
        connetti()
        ' Second pass over the same query: column 2 is read in the same row order. The pairing
        ' with Items holds only while both readers return the rows in the same sequence.
        comando = New SqlCeCommand("select " & nome_colonna_1 & "," & nome_colonna_2 & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDatareader = comando.ExecuteReader
        Dim i As Integer = 0
        ' i advances once per row, so row k of this pass lands at array index k, matching the k-th
        ' item added in the first pass.
        While MioDatareader.Read
            array_combobox_embedded(i) = MioDatareader(nome_colonna_2)
            i = i + 1
        End While
        disconnetti()
    End Sub
    ''' <summary>
    ''' Same two-pass logic as the embedded routine, but the second pass writes into array_combobox.
    ''' Callers must read the array that matches the routine they called.
    ''' </summary>
    Public Sub selezione_con_where_classico(ByRef nomecombobox As ComboBox, ByVal nome_colonna_1 As String, ByVal nome_colonna_2 As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)
        nomecombobox.ResetText()
        nomecombobox.Items.Clear()
        connetti()
        comando = New SqlCeCommand("select " & nome_colonna_1 & ", " & nome_colonna_2 & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
     
        MioDatareader = comando.ExecuteReader
        While MioDatareader.Read
            nomecombobox.Items.Add(MioDatareader(nome_colonna_1))
        End While
        disconnetti()


        ' As above, a result of 0 rows gives an empty array_combobox, and the items and array stay
        ' the same length.
        ReDim array_combobox(nomecombobox.Items.Count - 1)
        connetti()
        comando = New SqlCeCommand("select " & nome_colonna_1 & "," & nome_colonna_2 & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)

        MioDatareader = comando.ExecuteReader
        Dim i As Integer = 0
        While MioDatareader.Read
            array_combobox(i) = MioDatareader(nome_colonna_2)
            i = i + 1
        End While
        disconnetti()
    End Sub
    ''' <summary>
    ''' Returns column 1 of the first matching row, but only when the ComboBox shows some text. An
    ''' empty Text returns 0, which lets callers treat "nothing chosen" as ID 0.
    ''' </summary>
    Public Function selezione_con_where_classico_valore(ByRef nomecombobox As ComboBox, ByVal nome_colonna_1 As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String)
        connetti()
        comando = New SqlCeCommand("select " & nome_colonna_1 & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDatareader = comando.ExecuteReader
        ' The query has already run, but its reader is left unread when the box is empty. The
        ' Close below still runs in both cases.
        If nomecombobox.Text = "" Then
            selezione_con_where_classico_valore = 0
        Else
            ' When the box has text but no row matches, the function name is never assigned, so
            ' the result is Nothing and not 0.
            If MioDatareader.Read Then
                selezione_con_where_classico_valore = MioDatareader(nome_colonna_1)
            End If
        End If
        MioDatareader.Close()
        disconnetti()
    End Function
    ''' <summary>
    ''' Returns the whole DataSet with the result stored as table nometabella. Every column in
    ''' nome_elenco_colonne must either appear in groupby or be an aggregate.
    ''' </summary>
    Public Function selezione_con_where_GROUPBY(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String, ByVal groupby As String)


        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare GROUP BY " & groupby & "", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' Fill runs outside any Try, so SQL errors and connection errors reach the caller.
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet
    End Function
   
    ''' <summary>
    ''' Returns cell (0,0) as a string. When the result has no rows, the catch is left and the
    ''' function ends without a Return, so the caller gets Nothing.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            ' Rows(0) on an empty table throws, and that is how "not found" reaches the catch. An
            ' existing NULL cell gives "" through DBNull.ToString.
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Same lookup, but "not found" returns "", so the caller cannot tell it from a row whose cell
    ''' is NULL or empty.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_VUOTO(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return ""
        End Try
    End Function
    ''' <summary>
    ''' Same lookup with "0" as the fallback. This suits numeric columns whose text the caller
    ''' converts straight to a number.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_ZERO(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
   
    ''' <summary>
    ''' Two equality conditions joined by AND. With no match it returns "0", despite the VUOTO in
    ''' its name.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_and_VUOTO_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            ' Only this indexing is guarded. Errors from Fill, such as a misspelled column, still
            ' propagate.
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
   
    ''' <summary>
    ''' Behaves exactly like the embedded variant above: both conditions must hold, and "0" is
    ''' returned when no row matches.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_and_VUOTO(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Takes four column/value pairs, and all four equalities must hold. Parameters are added in
    ''' the same order as their placeholders appear in the SQL.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_3_and_VUOTO(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object, ByVal nomecolonna_con_where3 As String, ByVal ID_titolare3 As Object, ByVal nomecolonna_con_where4 As String, ByVal ID_titolare4 As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2 and " & nomecolonna_con_where3 & " = @ID_titolare3 and " & nomecolonna_con_where4 & " = @ID_titolare4", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        aggiungi_parametro("@ID_titolare3", ID_titolare3)
        aggiungi_parametro("@ID_titolare4", ID_titolare4)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' This variant has no ORDER BY, so Rows(0) is whichever matching row the engine returns first.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_and_VUOTO_orderby2(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Three conditions plus ordering by IDrigadocumento descending. The value returned comes from
    ''' the matching row with the highest IDrigadocumento, and nometabella must have that column.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_and_VUOTO_orderby_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal primo_where As String, ByVal primo_condizione As Object, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object)
        ' For example, if rows with IDrigadocumento 4, 9 and 7 all match, the row with 9 comes
        ' first and supplies the returned cell.
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where  " & primo_where & " = @primo_condizione and " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2 order by IDrigadocumento DESC", connessione)
        aggiungi_parametro("@primo_condizione", primo_condizione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Two-condition version of the descending IDrigadocumento lookup, so it also returns the value
    ''' from the latest-numbered matching row, or "0" when none match.
    ''' </summary>
    Public Function selezione_con_where_rsituiscevalore_con_and_VUOTO_orderby(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Object, ByVal nomecolonna_con_where2 As String, ByVal ID_titolare2 As Object)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_where2 & " = @ID_titolare2 order by IDrigadocumento DESC", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return "0"
        End Try
    End Function
    ''' <summary>
    ''' Returns every row whose column differs from Campo. Rows where that column is NULL are left
    ''' out too, because NULL &lt;&gt; value is not true in SQL.
    ''' </summary>
    Public Function selezione_con_where_diverso(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal Campo As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <> @Campo", connessione)
        aggiungi_parametro("@Campo", Campo)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet

    End Function
    ''' <summary>
    ''' Both inequalities must hold, so a row equal to either Campo or Campo2 in its column is
    ''' excluded.
    ''' </summary>
    Public Function selezione_con_where_diverso2(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal Campo As String, ByVal nomecolonna_con_where2 As String, ByVal Campo2 As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <> @Campo and " & nomecolonna_con_where2 & " <> @Campo2", connessione)
        aggiungi_parametro("@Campo", Campo)
        aggiungi_parametro("@Campo2", Campo2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet

    End Function
    ''' <summary>
    ''' The same column list is used for both SELECT and GROUP BY, which makes the result one row
    ''' per distinct combination. The list must therefore hold plain column names, without
    ''' aggregates or aliases.
    ''' </summary>
    Public Function selezione_con_where_diverso_Groupby(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal Campo As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <> @Campo Group by " & nome_elenco_colonne & "", connessione)
        aggiungi_parametro("@Campo", Campo)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet

    End Function
    ''' <summary>
    ''' When colonna_ceckbox is True, it adds an empty Boolean column named
    ''' nomeHeader_colonnacheckbox to the filled table and moves it to position 0, so a grid bound
    ''' to the table shows it as the first column. Its cells start as DBNull.
    ''' </summary>
    Public Function selezione_con_where_con_checkbox(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        If colonna_ceckbox Then
            ' An empty expression string makes this an ordinary writable column and not a computed
            ' one, so the user can tick its cells.
            MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)
            Return MioDataSet
        Else : Return MioDataSet
        End If
    End Function
    ''' <summary>
    ''' Same as above, but the table is always named "elenco" whatever nometabella is. Callers must
    ''' read Tables("elenco").
    ''' </summary>
    Public Function selezione_con_where_con_checkbox_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco")
        If colonna_ceckbox Then
            MioDataSet.Tables("elenco").Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)
            Return MioDataSet
        Else : Return MioDataSet
        End If
    End Function
    ''' <summary>
    ''' This overload always adds the checkbox column, naming it with a single space so its header
    ''' appears blank.
    ''' </summary>
    Public Function selezione_con_where_con_checkbox(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        Return MioDataSet
    End Function
    ''' <summary>
    ''' Returns cell (0,0) for two AND-ed conditions. There is no Try, so a query that matches no
    ''' rows throws back to the caller.
    ''' </summary>
    Public Function selezione_con_where_e_and_valore_singolo(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_and & " = @ID_titolare2", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
    End Function
    ''' <summary>
    ''' Same query as the previous routine, but when no row matches it returns "" and does not
    ''' throw.
    ''' </summary>
    Public Function selezione_con_where_e_and_valore_singolo_2(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As String, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String)
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @ID_titolare and " & nomecolonna_con_and & " = @ID_titolare2", connessione)
        aggiungi_parametro("@ID_titolare", ID_titolare)
        aggiungi_parametro("@ID_titolare2", ID_titolare2)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Try
            Return MioDataSet.Tables(nometabella).Rows(0).Item(0).ToString
        Catch ex As Exception
            Return ""
        End Try

    End Function

End Class
