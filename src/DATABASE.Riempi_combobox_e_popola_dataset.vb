Imports System.Data.SqlServerCe
Imports System.Windows.Forms

Partial Public Class DATABASE

    ''' <summary>
    ''' Returns the first selected column of the last row when rows are sorted ascending by orderby,
    ''' which is the row with the greatest orderby value. For values 3, 7 and 12 the query returns
    ''' them in that order, Rows.Count is 3, index 2 is read and 12 comes back. The three arguments
    ''' are joined into the SQL text as they are, so each must be a valid table name, column list or
    ''' sort expression.
    ''' </summary>
    Public Function leggere_ultimo_id(ByVal nometabella As String, ByVal nomecolonna As String, ByVal orderby As String) As Double
        ' comando, MioDataAdapter and MioDataSet are class-level members, so every call here
        ' replaces the objects left by the previous call of any method in this class that assigns
        ' them.
        comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " order by " + orderby + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' Fill runs outside the Try, so a failing query propagates to the caller instead of
        ' yielding 1. The table name "soggetti" is only the key used to read the result back
        ' below.
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Try
            ' On an empty result Rows.Count - 1 is -1 and Rows(-1) throws, which sends control to
            ' the Catch. A NULL cell cannot be converted to Double, so it ends there too.
            Return MioDataSet.Tables("soggetti").Rows(CInt(MioDataSet.Tables("soggetti").Rows.Count - 1)).Item(0)
        Catch ex As Exception
            ' Any exception raised after Fill, whatever its cause, ends here and the function
            ' yields 1.
            Return (1)
        End Try
    End Function
    ''' <summary>
    ''' Works like the overload above, but the where text is inserted after WHERE exactly as given,
    ''' so it must be a complete condition such as "idsoggetto = 5". The last row of the filtered,
    ''' ascending result is the one returned.
    ''' </summary>
    Public Function leggere_ultimo_id(ByVal nometabella As String, ByVal nomecolonna As String, ByVal where As String, ByVal orderby As String) As Double
        comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " WHERE " + where + " order by " + orderby + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Try
            ' A filter that matches nothing gives index -1, which throws and yields 1 through the
            ' Catch.
            Return MioDataSet.Tables("soggetti").Rows(CInt(MioDataSet.Tables("soggetti").Rows.Count - 1)).Item(0)
        Catch ex As Exception
            Return (1)
        End Try
    End Function

    ''' <summary>
    ''' Runs a query assembled from three raw SQL fragments joined by single spaces. For example,
    ''' "select a, b from t", "where c = 1" and "group by a, b" become "select a, b from t where c =
    ''' 1 group by a, b". Either of the last two may be empty. The column values come back as
    ''' strings in an array with one slot per column.
    ''' </summary>
    Public Function ottienidati_embedded(ByVal select_inner As String, ByVal where_inner As String, ByVal groupby_inner As String) As String()
        ' The array starts with one slot and the loop grows it, so after a row of n columns it
        ' holds n + 1 slots with the last one left Nothing. An empty result returns a single
        ' Nothing element.
        Dim risultato(0) As String
        Dim data As SqlCeDataReader
        Dim j As Integer
        comando = New SqlCeCommand("" & select_inner & " " & where_inner & " " & groupby_inner & "", connessione)

        ' ExecuteReader is outside the Try, so when it throws there is no reader to dispose and
        ' the exception reaches the caller.
        data = comando.ExecuteReader
        Try
            While data.Read
                ' Every row writes the same indexes, so when several rows match, a slot ends up
                ' holding the latest non-NULL value seen in that column.
                For j = 0 To data.FieldCount - 1
                    ' A NULL cell is skipped. Its slot stays Nothing, or keeps the value written
                    ' by an earlier row.
                    If IsDBNull(data.GetValue(j)) Then
                    Else
                        ' The value is converted to String implicitly, so a numeric 5 is stored as
                        ' "5".
                        risultato(j) = data.GetValue(j)
                    End If
                    ' Grows the array to one past the current column before the next column is
                    ' written, so index j + 1 exists on the next pass. For three columns the
                    ' length goes 1, 2, 3, 4.
                    ReDim Preserve risultato(j + 1)
                Next j
            End While

            ' Close runs on the normal path. The Finally disposes the reader as well, including
            ' when Read or a conversion throws.
            data.Close()
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
        Return risultato
    End Function
    Public Function ottienidati(ByVal selezione As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal idsoggetto As Integer) As String()
        Dim risultato(0) As String
        Dim data As SqlCeDataReader
        Dim j As Integer
        comando = New SqlCeCommand("select " & selezione & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore", connessione)
        ' The integer is bound in its string form, so 42 becomes "42", and the database compares
        ' that string against the column.
        comando.Parameters.AddWithValue("@valore", CStr(idsoggetto))

        data = comando.ExecuteReader
        Try
            While data.Read
                For j = 0 To data.FieldCount - 1
                    If IsDBNull(data.GetValue(j)) Then
                    Else
                        risultato(j) = data.GetValue(j)
                    End If
                    ReDim Preserve risultato(j + 1)
                Next j
            End While

            data.Close()
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
        Return risultato
    End Function
    ''' <summary>
    ''' Differs from ottienidati only in taking the filter value as a String.
    ''' </summary>
    Public Function ottienidati_stringa(ByVal selezione As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal idsoggetto As String) As String()
        Dim risultato(0) As String
        Dim data As SqlCeDataReader
        Dim j As Integer
        comando = New SqlCeCommand("select " & selezione & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore", connessione)
        ' If() substitutes an empty string for Nothing, so the parameter always holds a string. A
        ' Nothing filter therefore matches only cells equal to the empty string.
        comando.Parameters.AddWithValue("@valore", If(idsoggetto, String.Empty))

        data = comando.ExecuteReader
        Try
            While data.Read
                For j = 0 To data.FieldCount - 1
                    If IsDBNull(data.GetValue(j)) Then
                    Else
                        risultato(j) = data.GetValue(j)
                    End If
                    ReDim Preserve risultato(j + 1)
                Next j
            End While

            data.Close()
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
        Return risultato
    End Function
    ''' <summary>
    ''' Returns the first column of the first row whose nomecolonna_where equals the given value, or
    ''' Nothing when no such row exists. Callers can test the result against Nothing to learn
    ''' whether a match exists.
    ''' </summary>
    Public Function controllo_nome_gia_presente(ByVal nomecolonna As String, ByVal nometabella As String, ByVal nomecolonna_where As String, ByVal nomecolonna_uguaglianza As Object) As String
        Try

            ' Unlike leggere_ultimo_id, the query is built inside the Try, so a bad table or
            ' column name also ends in the empty Catch.
            comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " where " + nomecolonna_where + " = @valore", connessione)
            ' CStr turns the Object into text before binding, so 7 becomes "7". A Nothing value is
            ' bound as the empty string.
            comando.Parameters.AddWithValue("@valore", If(CStr(nomecolonna_uguaglianza), String.Empty))
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataSet = New DataSet
            MioDataAdapter.Fill(MioDataSet, "soggetti")

            ' Rows(0) throws when no row matches, and the conversion to String throws on a NULL
            ' cell. Both cases, like a failing Fill, end in the empty Catch, and the function then
            ' returns Nothing, the default for String.
            Return MioDataSet.Tables("soggetti").Rows(0).Item(0)

        Catch ex As Exception

        End Try
    End Function

    ''' <summary>
    ''' Binds the combo to the distinct (nomecolonna, ID) pairs and shows nomecolonna. No
    ''' ValueMember is set, so SelectedValue gives the bound row item rather than the ID value.
    ''' </summary>
    Public Sub riempi_comboboxcon_groupby_senza_value_member(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String)
        ' This fresh DataSet is replaced on the next line. Because dset is ByRef, the caller's
        ' variable ends up pointing at the same DataSet the combo is bound to.
        dset = New DataSet
        dset = popola_datasetcon_groupby(tabella, nomecolonna, ID)
        ' DataSource is set first, and DisplayMember and ValueMember then name columns of this
        ' table. nomecolonna and ID must therefore match the selected column names exactly.
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
    End Sub
    Public Sub riempi_comboboxcon_groupby(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String)
        dset = New DataSet
        dset = popola_datasetcon_groupby(tabella, nomecolonna, ID)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' GROUP BY on both columns returns each distinct pair once, sorted by the first column. For
    ''' example, rows (A,1), (A,1) and (B,2) become (A,1) and (B,2).
    ''' </summary>
    Public Function popola_datasetcon_groupby(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String) As DataSet
        ' This empty DataSet is overwritten by the conversion result. If the conversion throws,
        ' the exception propagates and this initial value is never returned.
        popola_datasetcon_groupby = New DataSet
        Dim data As SqlCeDataReader
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " GROUP BY " & nomecolonna1 & "," & nomecolonna2 & " order by " & nomecolonna1 & " ASC", connessione)
        data = comando.ExecuteReader
        Try
            ' The reader is converted while it is still open. The Finally then disposes it,
            ' including when the conversion throws.
            popola_datasetcon_groupby = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Binds every row of the table, without filtering or grouping, sorted ascending by
    ''' nomecolonna, with ID supplying SelectedValue.
    ''' </summary>
    Public Sub riempi_combobox(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String)
        dset = New DataSet
        dset = popola_dataset(tabella, nomecolonna, ID)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    Public Function popola_dataset(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String) As DataSet
        popola_dataset = New DataSet
        Dim data As SqlCeDataReader
        ' Duplicate pairs are kept here, unlike in popola_datasetcon_groupby.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " order by " & nomecolonna1 & " ASC", connessione)
        data = comando.ExecuteReader
        Try
            popola_dataset = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try

    End Function

    ''' <summary>
    ''' Produces the same binding as riempi_combobox, but goes through popola_dataset_embedded.
    ''' </summary>
    Public Sub riempi_combobox__embedded(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String)
        dset = New DataSet
        dset = popola_dataset_embedded(tabella, nomecolonna, ID)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID

    End Sub
    ''' <summary>
    ''' Issues exactly the same query as popola_dataset and converts the reader the same way.
    ''' </summary>
    Public Function popola_dataset_embedded(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String) As DataSet
        popola_dataset_embedded = New DataSet
        Dim data As SqlCeDataReader
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " order by " & nomecolonna1 & " ASC", connessione)
        data = comando.ExecuteReader
        Try
            popola_dataset_embedded = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    ''' <summary>
    ''' Keeps only the rows whose nomecolonna_where equals the given value, sorted by nomecolonna.
    ''' </summary>
    Public Sub riempi_combobox_con_where(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String)
        dset = New DataSet
        dset = popola_dataset_con_where(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Keeps only the rows that differ from the first value in the first filter column and from the
    ''' second value in the second filter column.
    ''' </summary>
    Public Sub riempi_combobox_con_where_diverso2(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_where2 As String, ByVal nomecolonnauguaglianza_where2 As String)
        dset = New DataSet
        dset = popola_dataset_con_where_diverso2(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where, nomecolonna_where2, nomecolonnauguaglianza_where2)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Keeps only the rows whose filter column differs from the given value.
    ''' </summary>
    Public Sub riempi_combobox_con_where_diverso(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String)
        dset = New DataSet
        dset = popola_dataset_con_where_diverso(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Keeps only the rows whose filter column contains the given text anywhere, through a LIKE
    ''' pattern.
    ''' </summary>
    Public Sub riempi_combobox_con_where_diverso_LIKE(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String)
        dset = New DataSet
        dset = popola_dataset_con_where_diverso_LIKE(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Filters like riempi_combobox_con_where, but the rows come back in whatever order the
    ''' database returns them.
    ''' </summary>
    Public Sub riempi_combobox_con_where_senza_order_by(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String)
        dset = New DataSet
        dset = popola_dataset_con_where_senza_orderby(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    ''' <summary>
    ''' Shows two columns joined as "first - second" while ID still supplies SelectedValue.
    ''' </summary>
    Public Sub riempi_combobox_con_where2(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String)
        dset = New DataSet
        ' Passing "col1,col2" as a single column name puts both columns into the select list and
        ' into the ORDER BY. With nomecolonna1 "a", nomecolonna2 "b" and ID "id", the query
        ' becomes "select a,b,id FROM ... order by a,b ASC", sorted by a and then by b.
        dset = popola_dataset_con_where(tabella, (nomecolonna1 + "," + nomecolonna2).ToString(), ID, nomecolonna_where, nomecolonnauguaglianza_where)
        For i As Integer = 0 To dset.Tables(0).Rows.Count - 1
            ' Overwrites the first column in memory, so "X" and "Y" become "X - Y". Only the
            ' DataTable changes and nothing is written to the database. DisplayMember on
            ' nomecolonna1 then shows the joined text.
            dset.Tables(0).Rows(i).Item(nomecolonna1) = dset.Tables(0).Rows(i).Item(nomecolonna1) & " - " & dset.Tables(0).Rows(i).Item(nomecolonna2)
        Next
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna1
        combobox.ValueMember = ID
    End Sub

    Public Function popola_dataset_con_where_senza_orderby(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String) As DataSet
        popola_dataset_con_where_senza_orderby = New DataSet
        Dim data As SqlCeDataReader
        ' Uses the same equality filter as popola_dataset_con_where, with no ORDER BY.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_senza_orderby = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try

    End Function
    Public Function popola_dataset_con_where(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String) As DataSet
        popola_dataset_con_where = New DataSet
        Dim data As SqlCeDataReader
        ' The equality uses the bound parameter, and the result is sorted ascending by
        ' nomecolonna1.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try

    End Function

    Public Function popola_dataset_con_where_diverso_LIKE(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String) As DataSet
        popola_dataset_con_where_diverso_LIKE = New DataSet
        Dim data As SqlCeDataReader
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " like @valore order by " & nomecolonna1 & " ASC", connessione)
        ' Wraps the value in % on both sides, so "ar" becomes "%ar%" and matches both "parte" and
        ' "carta". A Nothing value concatenates as empty text, and the resulting "%%" matches
        ' every non-NULL value. Any % or _ inside the value also acts as a wildcard.
        comando.Parameters.AddWithValue("@valore", "%" & nomecolonnauguaglianza_where & "%")
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_diverso_LIKE = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try


    End Function
    Public Function popola_dataset_con_where_diverso(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String) As DataSet
        popola_dataset_con_where_diverso = New DataSet
        Dim data As SqlCeDataReader
        ' Rows whose filter column is NULL are excluded as well, because comparing NULL with <>
        ' yields unknown in SQL rather than true.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " <> @valore order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_diverso = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    Public Function popola_dataset_con_where_diverso2(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_where2 As String, ByVal nomecolonnauguaglianza_where2 As String) As DataSet
        popola_dataset_con_where_diverso2 = New DataSet
        Dim data As SqlCeDataReader
        ' The two inequalities are joined with AND, so a row is kept only when it differs on both
        ' columns. A NULL in either column drops the row.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " <> @valore and " & nomecolonna_where2 & " <> @valore2 order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        comando.Parameters.AddWithValue("@valore2", If(nomecolonnauguaglianza_where2, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_diverso2 = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    Public Sub riempi_combobox_con_where_e_and(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String)
        dset = New DataSet
        dset = popola_dataset_con_where_e_and(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where, nomecolonna_con_and, nomecolonnauguaglianza_con_and)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    Public Sub riempi_combobox_con_where_e_and_embedded_diverso(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String)
        dset = New DataSet
        dset = popola_dataset_con_where_e_and_embedded_diverso(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where, nomecolonna_con_and, nomecolonnauguaglianza_con_and)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    Public Sub riempi_combobox_con_where_e_and_embedded(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String)
        dset = New DataSet
        dset = popola_dataset_con_where_e_and_embedded(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where, nomecolonna_con_and, nomecolonnauguaglianza_con_and)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    Public Sub riempi_combobox_con_where_e_due_and_embedded(ByRef combobox As ComboBox, ByRef dset As DataSet, ByVal tabella As String, ByVal nomecolonna As String, ByVal ID As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String, ByVal nomecolonna_con_secondo_and As String, ByVal nomecolonnauguaglianza_con_secondo_and As String)
        dset = New DataSet
        dset = popola_dataset_con_where_e_due_and_embedded(tabella, nomecolonna, ID, nomecolonna_where, nomecolonnauguaglianza_where, nomecolonna_con_and, nomecolonnauguaglianza_con_and, nomecolonna_con_secondo_and, nomecolonnauguaglianza_con_secondo_and)
        combobox.DataSource = dset.Tables(0)
        combobox.DisplayMember = nomecolonna
        combobox.ValueMember = ID
    End Sub
    Public Function popola_dataset_con_where_e_and_embedded_diverso(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String) As DataSet
        popola_dataset_con_where_e_and_embedded_diverso = New DataSet
        Dim data As SqlCeDataReader
        ' Requires equality on the first filter column and inequality on the second. NULL in the
        ' second column therefore excludes the row.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore and " & nomecolonna_con_and & " <> @valore2 order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        comando.Parameters.AddWithValue("@valore2", If(nomecolonnauguaglianza_con_and, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_e_and_embedded_diverso = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    Public Function popola_dataset_con_where_e_and_embedded(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String) As DataSet
        popola_dataset_con_where_e_and_embedded = New DataSet
        Dim data As SqlCeDataReader
        ' Requires both filter columns to equal their bound values, using the same text as
        ' popola_dataset_con_where_e_and.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore and " & nomecolonna_con_and & " = @valore2 order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        comando.Parameters.AddWithValue("@valore2", If(nomecolonnauguaglianza_con_and, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_e_and_embedded = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    Public Function popola_dataset_con_where_e_due_and_embedded(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String, ByVal nomecolonna_con_secondo_and As String, ByVal nomecolonnauguaglianza_con_secondo_and As String) As DataSet
        popola_dataset_con_where_e_due_and_embedded = New DataSet
        Dim data As SqlCeDataReader
        ' Requires all three filter columns to equal their values. Each value is bound separately
        ' as @valore, @valore2 and @valore3, in that order.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore and " & nomecolonna_con_and & " = @valore2 and " & nomecolonna_con_secondo_and & " = @valore3 order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        comando.Parameters.AddWithValue("@valore2", If(nomecolonnauguaglianza_con_and, String.Empty))
        comando.Parameters.AddWithValue("@valore3", If(nomecolonnauguaglianza_con_secondo_and, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_e_due_and_embedded = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
    Public Function popola_dataset_con_where_e_and(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal nomecolonna2 As String, ByVal nomecolonna_where As String, ByVal nomecolonnauguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal nomecolonnauguaglianza_con_and As String) As DataSet
        popola_dataset_con_where_e_and = New DataSet
        Dim data As SqlCeDataReader
        ' Both equalities are joined with AND, and a Nothing value is bound as the empty string,
        ' as in the other variants.
        comando = New SqlCeCommand("select " & nomecolonna1 & "," & nomecolonna2 & " FROM " & nometabella & " where " & nomecolonna_where & " = @valore and " & nomecolonna_con_and & " = @valore2 order by " & nomecolonna1 & " ASC", connessione)
        comando.Parameters.AddWithValue("@valore", If(nomecolonnauguaglianza_where, String.Empty))
        comando.Parameters.AddWithValue("@valore2", If(nomecolonnauguaglianza_con_and, String.Empty))
        data = comando.ExecuteReader
        Try
            popola_dataset_con_where_e_and = datareader2dataset(data)
        Finally
            If Not (data Is Nothing) Then
                CType(data, IDisposable).Dispose()
            End If
        End Try
    End Function
End Class
