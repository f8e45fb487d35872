' Builds and runs SQL Server Compact queries that read rows or aggregates from one or two tables,
' filtered by a key column and by a date window, and returns them in a DataSet. Each of the three
' functions first turns the class-level stato_periodo into a date predicate string. Then, only
' when stato_stato is Stato.tutti, it builds the command on connessione, binds the parameters and
' fills MioDataSet through MioDataAdapter. The results sit in the shared fields comando,
' MioDataAdapter and MioDataSet, so each call replaces whatever a previous call left there.
Imports System.Data.SqlServerCe


Partial Public Class DATABASE

    ''' <summary>
    ''' Two grouped selects, one per table, are joined with UNION, so rows identical across both
    ''' halves appear once. Each half keeps its own GROUP BY list, and the final order by sorts the
    ''' combined result.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_UNION(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal groupby1_where As String, ByVal nome_elenco_colonne_UNI As String, ByVal nometabella_UNI As String, ByVal nomecolonna_con_where_UNI As String, ByVal colonna_uguaglianza_where_UNI As String, ByVal groupby2_where As String, ByVal orderby As String) As DataSet

        ' Stays empty when stato_periodo matches none of the Periodo cases, leaving the query with
        ' no date restriction.
        Dim stringa_periodo As String = ""
        Dim nomecolonnaData As String = _nome_colonnaDATA
        MioDataSet = New DataSet

        connetti()

        If stato_periodo = Periodo.anno_corrente Then
            ' Style 103 reads text as day/month/year, so the stored column and the literal bounds
            ' are both parsed that way; the window runs from 1 January to 31 December of the
            ' current year.
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Month and day are concatenated without padding. For example, in February of a leap
            ' year this yields '01/2/yyyy' to '29/2/yyyy', the last day coming from DaysInMonth.
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January has no previous month in the same year, so last month becomes December of
            ' the prior year, handled apart from the Month - 1 arithmetic below.
            If Date.Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' The bounds stay as placeholders here and are bound only inside the tutti branch
            ' below. The same predicate text is inserted into both union halves, so both tables
            ' are filtered on a column named nomecolonnaData.
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        ' Any other Stato value skips the query and returns the DataSet created above, which holds
        ' no tables.
        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & stringa_periodo & " GROUP BY " & groupby1_where & " UNION select " & nome_elenco_colonne_UNI & " FROM " & nometabella_UNI & " where " & nomecolonna_con_where_UNI & " =@valore_where_UNI " & stringa_periodo & " GROUP BY " & groupby2_where & " order by " & orderby & "", connessione)
            ' Null comparison values are sent as empty strings rather than as DBNull.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_where_UNI", If(colonna_uguaglianza_where_UNI, ""))
            ' Date parameters are added only for da_a, the one case whose predicate contains
            ' @data_da and @data_a.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataSet = New DataSet
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' Inserts a Boolean column named with a single space at ordinal 0, so it precedes
            ' every query column; rows already filled hold DBNull in it.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)




        End If

        ' Callers find the rows in the table named nometabella, even though they come from both
        ' tables.
        Return MioDataSet

    End Function

    ''' <summary>
    ''' Takes no GROUP BY arguments, unlike the UNION version. nome_elenco_colonneSUM is what
    ''' summarizes the combined rows, so it decides the shape of the result.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_UNION_ALL(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonneSUM As String, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nome_elenco_colonne_UNI As String, ByVal nometabella_UNI As String, ByVal nomecolonna_con_where_UNI As String, ByVal colonna_uguaglianza_where_UNI As String, ByVal orderby As String) As DataSet

        Dim stringa_periodo As String = ""
        Dim nomecolonnaData As String = _nome_colonnaDATA
        ' This DataSet is both the fill target and the empty result returned when stato_stato is
        ' not tutti.
        MioDataSet = New DataSet

        ' Same period logic as the UNION version. Here the predicate lands inside the derived
        ' table, once in each half.
        If stato_periodo = Periodo.anno_corrente Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Date.Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        ' Only this branch touches the database. Otherwise nothing is bound or filled.
        If stato_stato = Stato.tutti Then
            ' The outer select applies nome_elenco_colonneSUM to the union as a derived table.
            ' UNION ALL keeps duplicates before that outer list is evaluated, so a row present
            ' identically in both tables counts in each.
            comando = New SqlCeCommand("select " & nome_elenco_colonneSUM & " FROM (select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & stringa_periodo & " UNION ALL select " & nome_elenco_colonne_UNI & " FROM " & nometabella_UNI & " where " & nomecolonna_con_where_UNI & " =@valore_where_UNI " & stringa_periodo & " ) order by " & orderby & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_where_UNI", If(colonna_uguaglianza_where_UNI, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' The filled table takes the first table's name even though its rows come from both
            ' tables.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' Same leading Boolean column as in the UNION version, so callers can treat both
            ' results alike at ordinal 0.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)



        End If

        Return MioDataSet

    End Function

    ''' <summary>
    ''' Single-table query with two equality filters, on nomecolonna_con_where and
    ''' nomecolonna_con_and, plus the period predicate. Results are grouped by nome_elenco_colonne2
    ''' and returned without ORDER BY.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_and2(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nome_elenco_colonne2 As String) As DataSet

        Dim stringa_periodo As String = ""
        Dim nomecolonnaData As String = _nome_colonnaDATA
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Date.Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            stringa_periodo = "and ((convert(datetime, " & nomecolonnaData & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        If stato_stato = Stato.tutti Then
            ' The period predicate sits between the two equalities and begins with its own "and",
            ' so the text still joins correctly when it is empty.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & stringa_periodo & " and " & nomecolonna_con_and & " =@valore_and GROUP BY " & nome_elenco_colonne2 & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            ' As in the other functions, the date parameters exist only when the predicate
            ' references them.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' No selection column is added here, unlike the two union functions, so column
            ' ordinals start with the query's own columns.
            MioDataAdapter.Fill(MioDataSet, nometabella)
        End If

        Return MioDataSet

    End Function
End Class
