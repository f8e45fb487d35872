Option Explicit On
Imports System.Data.SqlServerCe

Partial Public Class DATABASE


    ' istruzioni per interrogare un db microsoft


    '*********************************** ANDAMENTO ***************************************
    Public Function gestione_andamento_per_date_con_2_and_diverso(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String)
        ' Selects rows that differ from three values, limited to the period set in stato_periodo.
        ' The same DataSet is stored in MioDataSet and returned, replacing the previous one.
        Dim filtro_date As String = ""
        ' When stato_stato is not Stato.tutti, nothing below fills this DataSet, so the caller
        ' gets a DataSet with no tables and Tables(nometabella) does not exist in it.
        MioDataSet = New DataSet
        ' Each branch builds filtro_date from the clock at the moment of the call. If
        ' stato_periodo matches none of them, filtro_date stays empty and the query has no date
        ' limit. For anno_corrente in 2024 the range is 01/01/2024 to 31/12/2024.
        If stato_periodo = Periodo.anno_corrente Then
            ' Style 103 reads dates as dd/mm/yyyy, so every literal is built day first.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            ' Arithmetic binds tighter than &, so Date.Now.Year - 1 is computed as a number before
            ' it is joined to the text. In 2024 this yields 01/01/2023 to 31/12/2023.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Day and month are not zero padded. In May 2024 the literals are 01/5/2024 and
            ' 31/5/2024, with the last day taken from DaysInMonth.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January wraps to December of the previous year, because Month - 1 would give month
            ' 0.
            If Date.Now.Month = 1 Then
                ' When called in January 2025, this gives 01/12/2024 to 31/12/2024.
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                ' The last day comes from DaysInMonth. In March 2024 this gives 01/2/2024 to
                ' 29/2/2024.
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' Only this case uses placeholders, so @data_da and @data_a are added only when
            ' stato_periodo is da_a.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If
        ' A query runs only for Stato.tutti. For any other value, comando and MioDataAdapter are
        ' not touched and keep whatever an earlier call left in them.
        If stato_stato = Stato.tutti Then
            ' The date filter begins with "and", so it must follow the first condition. A <> test
            ' also drops rows whose column is NULL, since the comparison is not true.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <>@valore_where " & filtro_date & " and " & nomecolonna_con_and & " <>@valore_and and " & nomecolonna_con_and2 & " <>@valore_and2", connessione)
            ' A null value becomes an empty string, so the filter then excludes rows equal to "".
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            ' The tests are joined with and, so a row is kept only when it differs from all three
            ' values and, if a period is set, also lies in the date range.
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            ' This repeats the da_a test that wrote @data_da and @data_a into filtro_date, so the
            ' two date parameters exist exactly when the command text refers to them.
            If stato_periodo = Periodo.da_a Then
                ' CStr turns a Date into text in the current culture, while style 103 expects the
                ' day first.
                comando.Parameters.AddWithValue("@data_da", CStr(If(_Valore_data_DA, "")))
                ' A missing end bound also becomes an empty string rather than being left out, so
                ' the @data_a placeholder always has a parameter.
                comando.Parameters.AddWithValue("@data_a", CStr(If(_Valore_data_A, "")))
            End If
            ' Fill opens the connection if it is closed and closes it again afterwards, so
            ' connessione can be in either state when this runs.
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' The table is named after nometabella, so the next line can find it by that name.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' This adds a Boolean column named " " at position 0 for the checkbox. Its cells start
            ' as DBNull.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If
        ' The object returned is the one now held in MioDataSet, so the next call to any of these
        ' methods replaces what MioDataSet refers to.
        Return (MioDataSet)
    End Function
    ''' <summary>
    ''' Same as the method above, but rows are sorted by colonna_orderby, which is appended after
    ''' all conditions.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_2_and_diverso_orderby(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal colonna_orderby As String)
        Dim filtro_date As String = ""
        ' As in the first method, a new DataSet is created even when no query runs, and it then
        ' comes back with no tables.
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            ' Example: in 2024 the range is 01/01/2024 to 31/12/2024.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Example: in October 2024 this gives 01/10/2024 to 31/10/2024.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Date.Now.Month = 1 Then
                ' January wraps to the previous December here as well. In January 2025 the range
                ' is 01/12/2024 to 31/12/2024.
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                ' Example: in October 2024 this gives 01/9/2024 to 30/9/2024.
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' As before, only the da_a period uses @data_da and @data_a, which are filled further
            ' down.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If
        ' colonna_orderby is pasted into the text unchanged, so it can hold several columns or a
        ' direction. An empty value leaves the statement ending in "order by" with nothing after
        ' it.
        If stato_stato = Stato.tutti Then
            ' The order by clause must come last, after the date filter and every <> condition.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <>@valore_where " & filtro_date & " and " & nomecolonna_con_and & " <>@valore_and and " & nomecolonna_con_and2 & " <>@valore_and2 order by " & colonna_orderby & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            ' The date parameters are added under the same condition that put their placeholders
            ' into filtro_date.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(If(_Valore_data_DA, "")))
                comando.Parameters.AddWithValue("@data_a", CStr(If(_Valore_data_A, "")))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Rows reach the table in the order set by colonna_orderby. The checkbox column added
            ' next changes only the column layout, not the row order.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If
        Return (MioDataSet)
    End Function
    ''' <summary>
    ''' Works like the first method, but adds a fourth column that must differ from
    ''' colonna_uguaglianza_and3 and does not sort the rows.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_3_and_diverso(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal nomecolonna_con_and3 As String, ByVal colonna_uguaglianza_and3 As String)
        Dim filtro_date As String = ""
        ' A new DataSet is created on every call, and it stays empty when stato_stato is not
        ' Stato.tutti.
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Example: in February 2024 DaysInMonth returns 29, so the range is 01/2/2024 to
            ' 29/2/2024.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Date.Now.Month = 1 Then
                ' January wraps to December of the previous year, because Month - 1 would be zero.
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' Placeholder form for a user-chosen range, with the values bound only in the da_a
            ' check below.
            filtro_date = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If
        If stato_stato = Stato.tutti Then
            ' A row is kept only when all four columns differ from their values and the date
            ' filter passes. A NULL in any of the four columns also drops the row, because <>
            ' against it is not true.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <>@valore_where " & filtro_date & " and " & nomecolonna_con_and & " <>@valore_and and " & nomecolonna_con_and2 & " <>@valore_and2 and " & nomecolonna_con_and3 & " <>@valore_and3", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            ' A null fourth value becomes an empty string, like the other three, so @valore_and3
            ' always has a value.
            comando.Parameters.AddWithValue("@valore_and3", If(colonna_uguaglianza_and3, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(If(_Valore_data_DA, "")))
                ' Both bounds go through CStr, so whatever object the caller passes is sent as
                ' text for style 103 to parse.
                comando.Parameters.AddWithValue("@data_a", CStr(If(_Valore_data_A, "")))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' The column is added after Fill, so it exists only in the DataSet and never in the
            ' table queried.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If
        ' Returns MioDataSet, with one table named nometabella when stato_stato is Stato.tutti and
        ' none otherwise.
        Return (MioDataSet)
    End Function

    '******************************************************************************************



End Class
