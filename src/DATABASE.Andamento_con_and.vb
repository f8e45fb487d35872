' Reads rows from a SQL Server Compact table, filtered by equality on two or three columns and by
' a date window picked through the class-level stato_periodo. Each function first builds a date
' clause, then writes the SELECT text with the column and table names joined in as-is and the
' compared values sent as parameters. It fills MioDataSet through the comando, MioDataAdapter and
' connessione members it shares with the rest of the class, so each call replaces the previous
' call's command and results. Rows are fetched only when stato_stato equals Stato.tutti.
Imports System.Data.SqlServerCe


Partial Public Class DATABASE

#Region "Tabella_singola"

   

    ''' <summary>
    ''' Returns the DataSet typed as Object; rows must match all three equalities plus the date
    ''' window, sorted by colonna_orderby.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_2_and_orderby(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, _
                                              ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and_2 As String, ByVal colonna_uguaglianza_and_2 As String, ByVal colonna_orderby As String) As Object
        ' Stays empty when stato_periodo matches none of the handled periods, so the query then
        ' runs with no date restriction.
        Dim _where_per_data As String = ""
        ' A fresh DataSet on every call, so tables from an earlier query never linger under the
        ' same name.
        MioDataSet = New DataSet
        ' The clause opens with "and" because it is spliced right after the first equality test.
        ' Both the column and the literal bounds go through convert style 103 (dd/mm/yyyy), so the
        ' column is read as day-first text. For year Y the window is '01/01/Y' to '31/12/Y'.
        If stato_periodo = Periodo.anno_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))" : Else
            If stato_periodo = Periodo.anno_scorso Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                ' The month is written without zero padding. For month 2 of a leap year Y,
                ' DaysInMonth gives 29 and the window is '01/2/Y' to '29/2/Y'.
                If stato_periodo = Periodo.mese_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))" : Else
                    If stato_periodo = Periodo.mese_scorso Then
                        ' January is handled apart because Month - 1 would give 0, and DaysInMonth
                        ' throws for month 0; the window wraps to December of the previous year.
                        If Date.Now.Month = 1 Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                            ' For month 5 of year Y this gives '01/4/Y' to '30/4/Y'.
                            _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
                        End If
                    Else : If stato_periodo = Periodo.da_a Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
                        End If
                    End If
                End If
            End If
        End If
        ' For any other stato_stato nothing is queried and the empty DataSet from above is
        ' returned.
        If stato_stato = Stato.tutti Then
            ' Filter values travel as parameters, but the column list, table, filter columns and
            ' order-by column are pasted into the SQL text, so they must be valid identifiers for
            ' this database.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & _where_per_data & " and " & nomecolonna_con_and & " =@valore_and and " & nomecolonna_con_and_2 & " =@valore_and_2 order by  " & colonna_orderby & "", connessione)
            ' A Nothing value is sent as an empty string, so the test then matches only rows whose
            ' column holds empty text.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and_2", If(colonna_uguaglianza_and_2, ""))
            ' Only the da_a clause refers to @data_da and @data_a, so they are added only then.
            ' Their values reach SQL untouched and go through convert style 103, so text values
            ' must be day-first; Nothing becomes an empty string.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' Adds a Boolean column named with a single space and moved to ordinal 0; with an
            ' empty expression it holds no computed value, so every fetched row starts with it
            ' null.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(System.Boolean), "").SetOrdinal(0)
        End If

        ' Callers get the same DataSet object the class keeps in MioDataSet, so a later call on
        ' this class replaces that field's content.
        Return MioDataSet
    End Function


    ''' <summary>
    ''' Same flow as the three-filter version, but with two equality filters and no ORDER BY, so the
    ''' row order is left to the database.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_and(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, _
                                              ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String) As Object
        Dim _where_per_data As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))" : Else
            If stato_periodo = Periodo.anno_scorso Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                If stato_periodo = Periodo.mese_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))" : Else
                    If stato_periodo = Periodo.mese_scorso Then
                        If Date.Now.Month = 1 Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                            _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
                        End If
                    Else : If stato_periodo = Periodo.da_a Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
                        End If
                    End If
                End If
            End If
        End If
        If stato_stato = Stato.tutti Then
            ' The date clause sits between the two equality tests, which is why it carries its own
            ' leading "and".
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & _where_per_data & " and " & nomecolonna_con_and & " =@valore_and", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' Same leading Boolean column as the three-filter version, added after Fill so it is
            ' not part of the query.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(System.Boolean), "").SetOrdinal(0)
        End If

        Return MioDataSet
    End Function
    ''' <summary>
    ''' Runs the two-filter query but returns one value as text: the first column of the first row,
    ''' not the DataSet.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_and_valoreAssoluto(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, _
                                             ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String) As String
        Dim _where_per_data As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))" : Else
            If stato_periodo = Periodo.anno_scorso Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                If stato_periodo = Periodo.mese_corrente Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))" : Else
                    If stato_periodo = Periodo.mese_scorso Then
                        If Date.Now.Month = 1 Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))" : Else
                            _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"
                        End If
                    Else : If stato_periodo = Periodo.da_a Then : _where_per_data = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
                        End If
                    End If
                End If
            End If
        End If
        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & _where_per_data & " and " & nomecolonna_con_and & " =@valore_and", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(_Valore_data_DA, ""))
                comando.Parameters.AddWithValue("@data_a", If(_Valore_data_A, ""))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Fill still loads every matching row even though only the first cell is read.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            Dim valore_assoluto As String
            ' An empty result makes Rows(0) throw, and CStr throws on a DBNull cell; both are
            ' caught silently, leaving valore_assoluto as Nothing.
            Try : valore_assoluto = CStr(MioDataSet.Tables(nometabella).Rows(0).Item(0)) : Catch ex As Exception : End Try
            ' Returned from inside the Stato.tutti branch, so this is the only path that yields a
            ' value.
            Return valore_assoluto
        End If

        ' Reached only when stato_stato is not Stato.tutti, in which case no query runs.
        Return Nothing
    End Function
#End Region

End Class
