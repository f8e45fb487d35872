Imports System.Data.SqlServerCe
Partial Public Class DATABASE

    ''' <summary>
    ''' Builds and runs a SELECT on nometabella, filtered by nomecolonna_con_where =
    ''' colonna_uguaglianza_where and by the date window chosen by stato_periodo, newest first by
    ''' colonna_orderby. The result comes back in a new DataSet. Table, column and ORDER BY names
    ''' are spliced into the SQL text, while the compared value and the da_a bounds are sent as
    ''' parameters. The query runs only when stato_stato is Stato.tutti; otherwise the returned
    ''' DataSet has no tables.
    ''' </summary>
    Function gestione_andamento_per_date_con_where(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As String, ByVal _Valore_data_A As String, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal colonna_orderby As String) As DataSet


        ' Holds the extra date condition. It starts with "and" because it is appended after the
        ' equality test, and it stays empty (no date filter) when stato_periodo matches none of
        ' the branches below.
        Dim data_DA As String = ""
        ' MioDataSet is a class-level field, so each call replaces what the field held from a
        ' previous call; callers keep the reference they got back.
        MioDataSet = New DataSet

        ' Style 103 in CONVERT reads text as dd/mm/yyyy, so each bound is written day first; for
        ' the current year Y the window is '01/01/Y' to '31/12/Y'.
        If stato_periodo = Periodo.anno_corrente Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'31/12/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_corrente Then

            ' The last day comes from DateTime.DaysInMonth, so it follows month length and leap
            ' years: in February of a leap year Y the window is '01/2/Y' to '29/2/Y'. Month
            ' numbers are not zero-padded.
            data_DA = "and ((convert(datetime," + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month).ToString + "/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then

            ' January needs its own branch because Month - 1 would be 0; the previous month is
            ' then December of the year before, so a call in January of Y covers '01/12/Y-1' to
            ' '31/12/Y-1'.
            If DateTime.Now.Month = 1 Then
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"
            Else
                ' For any other month the year stays the same: called in March of Y,
                ' DaysInMonth(Y, 2) gives 28 or 29, so the range is '01/2/Y' to '28/2/Y' or
                ' '29/2/Y'.
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1).ToString + "/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then

            ' For a custom range the bounds are not spliced in. They stay as @data_DA and @data_A,
            ' are bound below and are still converted with style 103, so the caller's strings must
            ' be day-first dates.
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_DA,103) and convert(datetime,@data_A,103)))"


        End If

        If stato_stato = Stato.tutti Then
            ' Resulting text: "select <columns> FROM <table> where <column> = @valore_where and
            ' (<date window>) order by <column> DESC"; every name argument becomes part of the
            ' command text exactly as given.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " = @valore_where " + data_DA + " order by " + colonna_orderby + " DESC", connessione)
            ' If(x, "") sends an empty string in place of Nothing, so a missing value is compared
            ' as empty text.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            ' The date parameters are added only in the da_a case, the only branch whose condition
            ' names them.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_DA", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_A", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                ' Fill runs the command on the class connection and loads the rows into a table
                ' named after nometabella, the same name the next line uses to find it.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                ' Adds a Boolean column headed " " (a single space) with an empty expression, so
                ' it is an ordinary column whose cells start as DBNull. SetOrdinal(0) moves it
                ' ahead of the queried columns.
                MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
            Catch eccezione As Exception
                ' Any failure in the query or in adding the column is shown in a message box and
                ' not rethrown; the caller still gets the DataSet, which may then lack the table.
                MsgBox("eccezione 1 = " + eccezione.Message)
            End Try
        End If
        Return MioDataSet
    End Function


    ''' <summary>
    ''' Runs "select &lt;columns&gt; FROM &lt;table&gt; where &lt;condition&gt; GROUP BY
    ''' &lt;groupby&gt;", where nomecolonna_con_where is the whole condition text rather than a
    ''' column name. It uses no date filter or parameters, does not check stato_stato, and puts rows
    ''' into a table named "elenco".
    ''' </summary>
    Function gestione_andamento_con_where_serza_order_CERCA_groupby(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal groupby As String) As DataSet
        Dim data_DA As String = ""
        MioDataSet = New DataSet

        comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " GROUP BY " + groupby + "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        Try
            MioDataAdapter.Fill(MioDataSet, "elenco")
        Catch eccezione As Exception
            MsgBox("eccezione 2 = " + eccezione.Message)
        End Try
        Return MioDataSet
    End Function


    ''' <summary>
    ''' Works like the previous method but appends the stato_periodo date window after the caller's
    ''' condition. Because the window text begins with "and", nomecolonna_con_where must be a
    ''' complete condition. Rows go into table "elenco", and stato_stato is not checked.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_serza_order_CERCA_groupby(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As String, ByVal _Valore_data_A As String, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal groupby As String) As DataSet


        Dim data_DA As String = ""
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'31/12/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_corrente Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month).ToString + "/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_scorso Then


            If DateTime.Now.Month = 1 Then
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"
            Else
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1).ToString + "/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_DA,103) and convert(datetime,@data_A,103)))"


        End If

        ' The clause order is fixed: caller condition, then date window, then GROUP BY. The date
        ' test has to sit inside WHERE, ahead of GROUP BY, for the statement to parse.
        comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " " + data_DA + " GROUP BY " + groupby + "", connessione)
        If stato_periodo = Periodo.da_a Then
            comando.Parameters.AddWithValue("@data_DA", If(_Valore_data_DA, ""))
            comando.Parameters.AddWithValue("@data_A", If(_Valore_data_A, ""))
        End If
        MioDataAdapter = New SqlCeDataAdapter(comando)
        Try
            MioDataAdapter.Fill(MioDataSet, "elenco")
        Catch eccezione As Exception
            MsgBox("eccezione 2 = " + eccezione.Message)
        End Try
        Return MioDataSet
    End Function

    ''' <summary>
    ''' Filters like the grouped version but has no GROUP BY or ORDER BY, so rows come back in
    ''' whatever order the engine returns them. They land in a table named after nometabella, and
    ''' stato_stato is not checked.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_serza_order_CERCA(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As String, ByVal _Valore_data_A As String, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String) As DataSet


        Dim data_DA As String = ""
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'31/12/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_corrente Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month).ToString + "/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_scorso Then


            If DateTime.Now.Month = 1 Then
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"
            Else
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1).ToString + "/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_DA,103) and convert(datetime,@data_A,103)))"


        End If

        comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " " + data_DA + "", connessione)
        If stato_periodo = Periodo.da_a Then
            comando.Parameters.AddWithValue("@data_DA", If(_Valore_data_DA, ""))
            comando.Parameters.AddWithValue("@data_A", If(_Valore_data_A, ""))
        End If
        MioDataAdapter = New SqlCeDataAdapter(comando)
        Try
            MioDataAdapter.Fill(MioDataSet, nometabella)
        Catch eccezione As Exception
            MsgBox("eccezione 2 = " + eccezione.Message)
        End Try
        Return MioDataSet
    End Function

    ''' <summary>
    ''' Applies the equality filter and the date window with no ORDER BY. Unlike the first method,
    ''' the leading Boolean column is added only when colonnacheckbox is True. The query still runs
    ''' only when stato_stato is Stato.tutti.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_serza_order(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As String, ByVal _Valore_data_A As String, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal colonnacheckbox As Boolean) As DataSet


        Dim data_DA As String = ""
        MioDataSet = New DataSet

        If stato_periodo = Periodo.anno_corrente Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'31/12/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_corrente Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month).ToString + "/" + DateTime.Now.Month.ToString + "/" + DateTime.Now.Year.ToString + "',103)))"


        ElseIf stato_periodo = Periodo.mese_scorso Then


            If DateTime.Now.Month = 1 Then
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + (DateTime.Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (DateTime.Now.Year - 1).ToString + "',103)))"
            Else
                data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103) and convert(datetime,'" + DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1).ToString + "/" + (DateTime.Now.Month - 1).ToString + "/" + DateTime.Now.Year.ToString + "',103)))"
            End If

        ElseIf stato_periodo = Periodo.da_a Then

            data_DA = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_DA,103) and convert(datetime,@data_A,103)))"


        End If

        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " = @valore_where " + data_DA + "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_DA", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_A", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                MioDataAdapter.Fill(MioDataSet, nometabella)
                ' When colonnacheckbox is False, the table holds only the selected columns and
                ' ordinal 0 is the first queried column.
                If colonnacheckbox Then
                    MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
                End If

            Catch eccezione As Exception
                MsgBox("eccezione 2 = " + eccezione.Message)
            End Try
        End If
        Return MioDataSet
    End Function

End Class
