' Builds and runs grouped, date-filtered SELECT queries against a SQL Server Compact database, and
' fills a new DataSet whose table is named after the queried table. Each method first turns the
' class-level stato_periodo into a date condition on the given date column. Only when stato_stato
' is Stato.tutti does it then splice the column and table names into the SQL text, bind the
' compared values as parameters, and fill through a fresh SqlCeDataAdapter on the class-level
' connessione. The class-level MioDataSet, comando and MioDataAdapter are replaced on every call.
' When stato_stato is any other value, the returned DataSet has no tables.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    ''' Returns rows whose date falls in the chosen period, where the where-column equals its value
    ''' and at least one of two and-columns equals its own value. The return type is Object, but the
    ''' value returned is the DataSet built here.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_and_3conOR(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal nome_elenco_colonne2 As String, ByVal colonna_orderby As String) As Object
        Dim data_da_usare As String = ""
        MioDataSet = New DataSet()


        ' Style 103 makes convert read strings as dd/mm/yyyy, so every literal below is written
        ' day first. BETWEEN includes both ends, so the end bound is the last day of the period.
        If stato_periodo = Periodo.anno_corrente Then
            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            ' Day and month are concatenated without leading zeros. If the current month is 4, the
            ' range is '01/4/Y' to '30/4/Y', where 30 comes from Date.DaysInMonth.
            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January has no earlier month in the same year, so the range moves back to 01/12
            ' through 31/12 of the previous year.
            If (Date.Now.Month = 1) Then
                data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"
            Else

                ' If the current month is 3, this gives '01/2/Y' up to DaysInMonth of February in
                ' year Y, so the end is 28 or 29 depending on leap year.
                data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            ' Only this branch leaves the bounds as parameters. Their values are bound later under
            ' the same stato_periodo test, so the two tests must stay in step or the placeholders
            ' go without values.
            data_da_usare = "((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        ' For any other stato_stato value the query is skipped entirely, and the fresh empty
        ' DataSet is returned.
        If stato_stato = Stato.tutti Then

            ' Table, column lists and ORDER BY column are spliced into the text, so they must be
            ' valid names for this table. Non-aggregated columns in nome_elenco_colonne must
            ' appear in nome_elenco_colonne2 for the GROUP BY to be accepted. @valore_where
            ' appears twice in the text but is bound once.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + data_da_usare + " and ((" + nomecolonna_con_where + " =@valore_where and " + nomecolonna_con_and + " =@valore_and) or (" + nomecolonna_con_where + " =@valore_where and " + nomecolonna_con_and2 + " =@valore_and2)) GROUP BY " + nome_elenco_colonne2 + " order by " + colonna_orderby + " DESC", connessione)
            ' A Nothing value is replaced by an empty string, so a missing value matches rows
            ' whose column is empty instead of being sent as null.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            If stato_periodo = Periodo.da_a Then
                ' Concatenating with "" turns Nothing into an empty string and any other object
                ' into its string form. convert then parses that string as dd/mm/yyyy.
                comando.Parameters.AddWithValue("@data_da", CStr("" & _Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr("" & _Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' The filled table takes the name nometabella, so callers can find it in the DataSet
            ' by that name.
            MioDataAdapter.Fill(MioDataSet, nometabella)
        End If

        Return (MioDataSet)

    End Function
    ''' <summary>
    ''' Works like the two-alternative version but adds a third: a row passes when the where-column
    ''' matches together with any one of three and-column matches. This one is declared as DataSet.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_and_4conOR(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal nomecolonna_con_and3 As String, ByVal colonna_uguaglianza_and3 As String, ByVal nome_elenco_colonne2 As String, ByVal colonna_orderby As String) As DataSet
        Dim data_da_usare As String = ""
        MioDataSet = New DataSet()


        If stato_periodo = Periodo.anno_corrente Then
            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            If (Date.Now.Month = 1) Then
                data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"
            Else

                data_da_usare = "((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            data_da_usare = "((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        If stato_stato = Stato.tutti Then

            ' Each OR branch repeats the where-column test, so a row must match
            ' colonna_uguaglianza_where and at least one of the three and-values.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + data_da_usare + " and ((" + nomecolonna_con_where + " =@valore_where and " + nomecolonna_con_and + " =@valore_and) or (" + nomecolonna_con_where + " =@valore_where and " + nomecolonna_con_and2 + " =@valore_and2) or  (" + nomecolonna_con_where + " =@valore_where and " + nomecolonna_con_and3 + " =@valore_and3)) GROUP BY " + nome_elenco_colonne2 + " order by " + colonna_orderby + " DESC", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            ' Must be bound alongside the other three, since the command text always contains
            ' @valore_and3.
            comando.Parameters.AddWithValue("@valore_and3", If(colonna_uguaglianza_and3, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr("" & _Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr("" & _Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
        End If

        Return (MioDataSet)

    End Function
    ''' <summary>
    ''' Unlike the two methods above, this one has no where-column. A row passes if either of two
    ''' columns equals its value, within the chosen period.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_and_3con_AND(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal nome_elenco_colonne2 As String, ByVal colonna_orderby As String) As DataSet
        Dim data_da_usare As String = ""
        MioDataSet = New DataSet()


        If stato_periodo = Periodo.anno_corrente Then
            ' Here the date condition carries its own leading "and" because it is appended after
            ' the OR group. If stato_periodo matches no branch, the string stays empty and the
            ' query runs with no date filter.
            data_da_usare = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_da_usare = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            data_da_usare = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            If (Date.Now.Month = 1) Then
                data_da_usare = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" & (Date.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & (Date.Now.Year - 1) & "',103)))"
            Else

                data_da_usare = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & (Date.Now.Month - 1) & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            data_da_usare = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        If stato_stato = Stato.tutti Then

            ' The OR group is wrapped in parentheses so the appended date condition applies to
            ' both alternatives. Without them, AND would bind tighter and restrict only the second
            ' alternative.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where ((" + nomecolonna_con_and + " =@valore_and) or (" + nomecolonna_con_and2 + " =@valore_and2)) " + data_da_usare + " GROUP BY " + nome_elenco_colonne2 + " order by " + colonna_orderby + " DESC", connessione)
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            ' The date parameters are added only when the da_a branch above put @data_da and
            ' @data_a into the text.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr("" & _Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr("" & _Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
        End If

        Return (MioDataSet)

    End Function
End Class
