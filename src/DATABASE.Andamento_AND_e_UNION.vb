' Builds trend queries over a SQL Server Compact table, filtered by a date period, and returns the
' rows in a fresh DataSet. Each function first turns the shared stato_periodo into an "and ..."
' date fragment, then runs a query only when stato_stato is Stato.tutti. The query uses the shared
' connessione, and its result goes into the shared fields comando, MioDataAdapter and MioDataSet.
' The three variants differ in query shape: a WHERE with an extra AND equality, a WHERE with GROUP
' BY sorted descending, or two such selects joined by UNION. Callers must set stato_periodo and
' stato_stato before calling.
Option Strict Off

Imports System.Data.SqlServerCe

Partial Public Class DATABASE


    ''' <summary>
    ''' Returns rows of nometabella where nomecolonna_con_where equals colonna_uguaglianza_where and
    ''' nomecolonna_con_and equals colonna_uguaglianza_and, inside the chosen period. Optionally an
    ''' unbound Boolean column is added in first position, for example for row selection. Column and
    ''' table names are concatenated into the SQL text, while the compared values go in as
    ''' parameters.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_AND(ByVal _nome_colonnaDATA As String, _
                                                       ByVal _Valore_data_DA As Object, _
                                                       ByVal _Valore_data_A As Object, _
                                                       ByVal nome_elenco_colonne As String, _
                                                       ByVal nometabella As String, _
                                                       ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, _
                                                       ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, _
                                                       ByVal colonna_orderby As String, _
                                                       ByVal colonnacheckbox As Boolean, _
                                                       ByVal nomeHeader_colonnacheckbox As String) As DataSet

        ' Stays empty when stato_periodo matches none of the branches, so the query then has no
        ' date filter at all.
        Dim sql_progress_STATO_andamento_date As String = ""
        ' A new DataSet is created on every call and replaces the shared field, so a reference
        ' returned earlier keeps its old data.
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            ' Style 103 in CONVERT reads dates as dd/mm/yyyy, so this bound runs from day 1 of
            ' month 1 to day 31 of month 12 of the current year; BETWEEN includes both ends.
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' The last day comes from DateTime.DaysInMonth, so for the current month 2 the end day
            ' is 28 or 29 depending on the year.
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)) + "/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January has no month - 1 inside the same year, so this case is mapped to month 12 of
            ' the previous year.
            If DateTime.Now.Month = 1 Then
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
            Else
                ' For the current month 3 this gives day 1 of month 2 as the start and
                ' DaysInMonth(year, 2) as the end, both in the current year.
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)) + "/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then
            ' The custom range is passed as parameters @data_da and @data_a, which are added below
            ' only in this same case.
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        ' For any other stato_stato value no query runs, and the caller gets an empty DataSet with
        ' no tables.
        If stato_stato = Stato.tutti Then

            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " + sql_progress_STATO_andamento_date + " and " + nomecolonna_con_and + " =@valore_and order by " & colonna_orderby & "", connessione)
            ' A Nothing argument is sent as an empty string, so the comparison then matches only
            ' empty values rather than failing.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            ' The date parameters are added only when the fragment actually references them.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                ' The table is named after nometabella, and the checkbox step and callers look it
                ' up by that name.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                ' An empty expression makes this a plain, editable Boolean column; SetOrdinal(0)
                ' moves it before the queried columns.
                If colonnacheckbox = True Then MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)

            Catch ex As Exception
                ' The error is shown in a message box and then swallowed, so the returned DataSet
                ' may lack the nometabella table.
                MsgBox("eccezione 5 = " + ex.Message)
            End Try
        End If

        Return MioDataSet
    End Function


    ''' <summary>
    ''' Works like the AND variant but with only one equality filter, plus GROUP BY on the GROUPby
    ''' list. The select list must therefore be grouped columns or aggregates. The optional checkbox
    ''' column is handled the same way.
    ''' </summary>
    Function gestione_andamento_per_date_con_where5(ByVal _nome_colonnaDATA As String,
                                           ByVal _Valore_data_DA As Object,
                                           ByVal _Valore_data_A As Object,
                                           ByVal nome_elenco_colonne As String,
                                           ByVal nometabella As String,
                                           ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String,
                                           ByVal GROUPby As String,
                                           ByVal colonna_orderby As String,
                                           ByVal colonnacheckbox As Boolean,
                                           ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Dim sql_progress_STATO_andamento_date As String = ""
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)) + "/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
            Else
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)) + "/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        If stato_stato = Stato.tutti Then

            ' " DESC" is appended after colonna_orderby, so with a comma-separated list only the
            ' last column sorts descending.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " + sql_progress_STATO_andamento_date + " GROUP BY " + GROUPby + " order by " & colonna_orderby & " DESC", connessione)
            ' Only @valore_where is needed here, because this query has no second equality
            ' condition.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                MioDataAdapter.Fill(MioDataSet, nometabella)
                ' Runs only after a successful Fill, since on failure control jumps straight to
                ' the Catch.
                If colonnacheckbox = True Then MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)

            Catch ex As Exception
                MsgBox("eccezione 5 = " + ex.Message)
            End Try
        End If

        Return MioDataSet
    End Function


    ''' <summary>
    ''' Combines two selects with UNION, each with its own table, column list and two equality
    ''' filters. Both use the same date fragment, so _nome_colonnaDATA must name a column present in
    ''' both tables. The two column lists must match in count and compatible types, and UNION drops
    ''' rows that are identical across the combined result.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_UNION(ByVal _nome_colonnaDATA As String,
                                           ByVal _Valore_data_DA As Object,
                                           ByVal _Valore_data_A As Object,
                                           ByVal nome_elenco_colonne As String,
                                           ByVal nometabella As String,
                                           ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String,
                                           ByVal nomecolonna_con_and As String, ByVal nomecolonna_condizione_and As String,
                                           ByVal nome_elenco_colonne_UNI As String,
                                           ByVal nometabella_UNI As String,
                                           ByVal nomecolonna_con_where_UNI As String, ByVal colonna_uguaglianza_where_UNI As String,
                                           ByVal nomecolonna_con_and_UNI As String, ByVal nomecolonna_condizione_and_UNI As String,
                                           ByVal orderby As String) As DataSet

        ' A single fragment is built and inserted into both halves of the UNION, so both selects
        ' cover the same period.
        Dim sql_progress_STATO_andamento_date As String = ""
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)) + "/" + CStr(DateTime.Now.Month) + "/" + CStr(DateTime.Now.Year) + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + CStr(DateTime.Now.Year - 1) + "',103) and convert(datetime,'31/12/" + CStr(DateTime.Now.Year - 1) + "',103)))"
            Else
                sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103) and convert(datetime,'" + CStr(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)) + "/" + CStr(DateTime.Now.Month - 1) + "/" + CStr(DateTime.Now.Year) + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then
            sql_progress_STATO_andamento_date = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        If stato_stato = Stato.tutti Then

            ' The ORDER BY at the end applies to the combined UNION result, not only to the second
            ' select.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " + sql_progress_STATO_andamento_date + " and " + nomecolonna_con_and + " =@valore_and UNION select " + nome_elenco_colonne_UNI + " FROM " + nometabella_UNI + " where " + nomecolonna_con_where_UNI + " =@valore_where_uni " + sql_progress_STATO_andamento_date + " and " + nomecolonna_con_and_UNI + " =@valore_and_uni order by " & orderby & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            ' The AND value of the first select comes from nomecolonna_condizione_and, despite its
            ' name, and it fills @valore_and.
            comando.Parameters.AddWithValue("@valore_and", If(nomecolonna_condizione_and, ""))
            comando.Parameters.AddWithValue("@valore_where_uni", If(colonna_uguaglianza_where_UNI, ""))
            comando.Parameters.AddWithValue("@valore_and_uni", If(nomecolonna_condizione_and_UNI, ""))
            If stato_periodo = Periodo.da_a Then
                ' @data_da and @data_a appear in both halves of the query, but each is added only
                ' once here.
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' There is no Try block here, so a failing query raises its exception to the caller
            ' instead of showing a message box.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' The Boolean column is always added, with a single space as its header, because this
            ' variant has no colonnacheckbox switch.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If

        ' Returns the shared MioDataSet, so the next call to any of these functions replaces the
        ' field but not this returned reference.
        Return MioDataSet
    End Function

End Class
