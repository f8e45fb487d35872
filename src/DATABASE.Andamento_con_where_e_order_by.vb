' Three functions read the rows of one table that match a single equality filter, optionally
' limited to a date range, into a new DataSet. Each one overwrites the class-level MioDataSet,
' comando and MioDataAdapter fields and reads stato_periodo and stato_stato, so those two must be
' set before the call. The returned DataSet is the same object left in MioDataSet. The period
' filter is built first as a SQL fragment and appended after the where condition; the query runs
' on connessione only when stato_stato is Stato.tutti, and otherwise an empty DataSet comes back.
Imports system.Data.SqlServerCe
Imports system.Data.SqlClient
Partial Public Class DATABASE

    ''' <summary>
    ''' Returns rows newest first by colonna_orderby; when colonnacheckbox is True, a Boolean column
    ''' headed nomeHeader_colonnacheckbox becomes the first column of the filled table.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, _
                                                    ByVal nome_elenco_colonne As String, ByVal nometabella As String, _
                                                    ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, _
                                                    ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Dim stringa_periodo As String = ""
        ' A fresh DataSet is made on every call, so an earlier result held by a caller is not
        ' refilled, but MioDataSet now points to this one.
        MioDataSet = New DataSet()
        ' Each branch yields a fragment starting with "and" because it follows the equality
        ' condition directly; if stato_periodo matches no branch, the fragment stays empty and no
        ' date limit applies. Convert style 103 reads both the column and the literals as
        ' day/month/year.
        If stato_periodo = Periodo.anno_corrente Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                Now.Year.ToString + "',103) and convert(datetime,'31/12/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' The current month runs from day 01 to DaysInMonth of this month; in April the
            ' literals are '01/4/yyyy' and '30/4/yyyy', with the month not zero-padded.
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & Now.Month.ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month).ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January is special-cased to December of the prior year, because Now.Month - 1 would
            ' be 0 and DaysInMonth would throw for month 0.
            If Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + _
                                                                 (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
            Else
                ' In March of a leap year DaysInMonth(year, 2) gives 29, so the range is
                ' '01/2/yyyy' to '29/2/yyyy'; in a common year it ends on 28.
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month - 1).ToString + "/" + (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' Only this branch uses placeholders; the matching parameters are added below under
            ' the same da_a test, so placeholders and parameters always agree.
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If

        ' For any other stato_stato value no command is built and the empty DataSet created above
        ' is returned.
        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " & stringa_periodo & " order by " + colonna_orderby + " DESC", connessione)
            ' The filter value is passed as a parameter, with Nothing turned into an empty string;
            ' the column, table and ordering names are concatenated into the SQL text, so they
            ' must be valid identifiers or expressions.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                ' The bounds arrive as Object and SQL converts them with style 103, so string
                ' values must be in day/month/year order; a Nothing bound becomes an empty string.
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                ' Fill opens the connection if it is closed and creates a table named nometabella
                ' in the new DataSet.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                If colonnacheckbox = True Then
                    ' The added column gets no data from the query, so every row starts with
                    ' DBNull in it; a header equal to an existing column name throws and ends up
                    ' in the Catch.
                    MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, Type.GetType("System.Boolean"), "").SetOrdinal(0)
                End If
            Catch ex As Exception
                ' After the message box the DataSet is still returned; it lacks the table if Fill
                ' failed, or lacks only the checkbox column if the insertion failed.
                MsgBox("eccezione 3 = " & ex.Message)
            End Try
        End If

        Return MioDataSet
    End Function
    ''' <summary>
    ''' Same flow as the overload above, with a GROUP BY inserted between the date filter and the
    ''' ordering; nome_elenco_colonne must then contain only grouped columns or aggregates, as SQL
    ''' requires.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, _
                                                          ByVal nome_elenco_colonne As String, ByVal nometabella As String, _
                                                          ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, _
                                                          ByVal GROUPby As String, ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet


        Dim stringa_periodo As String = ""
        MioDataSet = New DataSet()

        If stato_periodo = Periodo.anno_corrente Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                Now.Year.ToString + "',103) and convert(datetime,'31/12/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & Now.Month.ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month).ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + _
                                                                 (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
            Else
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month - 1).ToString + "/" + (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If

        If stato_stato = Stato.tutti Then
            ' Clause order is where, group by, then order by DESC; colonna_orderby must also be a
            ' grouped column or an aggregate for the query to run.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " & stringa_periodo & " GROUP BY " + GROUPby + " order by " + colonna_orderby + " DESC", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                MioDataAdapter.Fill(MioDataSet, nometabella)

                If colonnacheckbox = True Then
                    MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, Type.GetType("System.Boolean"), "").SetOrdinal(0)
                End If
            Catch ex As Exception
                ' The different number in the message tells this overload's failures apart from
                ' the first one's.
                MsgBox("eccezione 4 = " & ex.Message)
            End Try
        End If
        Return MioDataSet


    End Function

    ''' <summary>
    ''' This variant sorts ascending, always adds a checkbox column, and has no Try block, so errors
    ''' from Fill or the column insertion reach the caller. No return type is declared, so callers
    ''' receive the DataSet typed as Object.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_order_by(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, _
                                                    ByVal nome_elenco_colonne As String, ByVal nometabella As String, _
                                                    ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, _
                                                    ByVal colonna_orderby As String)


        Dim stringa_periodo As String = ""
        MioDataSet = New DataSet()

        If stato_periodo = Periodo.anno_corrente Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                Now.Year.ToString + "',103) and convert(datetime,'31/12/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/01/" + _
                                                (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & Now.Month.ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month).ToString + "/" + Now.Month.ToString + "/" + Now.Year.ToString + "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If Now.Month = 1 Then
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/12/" + _
                                                                 (Now.Year - 1).ToString + "',103) and convert(datetime,'31/12/" + (Now.Year - 1).ToString + "',103)))"
            Else
                stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '01/" & (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103) and convert(datetime,'" & DateTime.DaysInMonth(Now.Year, Now.Month - 1).ToString + "/" + (Now.Month - 1).ToString + "/" + Now.Year.ToString + "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            stringa_periodo = "and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If

        If stato_stato = Stato.tutti Then
            ' The trailing empty string leaves order by without a direction, so rows come back in
            ' ascending order.
            comando = New SqlCeCommand("select " + nome_elenco_colonne + " FROM " + nometabella + " where " + nomecolonna_con_where + " =@valore_where " & stringa_periodo & " order by " + colonna_orderby + "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' The header is a single space; when stato_stato is not tutti this line is skipped and
            ' the returned DataSet has no table at all.
            MioDataSet.Tables(nometabella).Columns.Add(" ", Type.GetType("System.Boolean"), "").SetOrdinal(0)
        End If

        Return MioDataSet

    End Function

End Class
