Imports System.Data.SqlServerCe

Partial Public Class DATABASE
#Region "gestione_andamento_per_date_con_where_riba_senza_where"

    ''' <summary>
    ''' Runs "select &lt;columns&gt; FROM &lt;table&gt; where &lt;date window&gt; order by
    ''' &lt;column&gt; DESC", where the stato_periodo window is the entire WHERE clause and there is
    ''' no equality filter. Declared without a return type, it hands back the DataSet as Object.
    ''' When colonnacheckbox is True, a Boolean column named nomeHeader_colonnacheckbox is inserted
    ''' first. The query runs only when stato_stato is Stato.tutti.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_riba_senza_where(_nome_colonnaDATA As String, _Valore_data_DA As Object, _Valore_data_A As Object, nome_elenco_colonne As String, nometabella As String, colonna_orderby As String, colonnacheckbox As Boolean, nomeHeader_colonnacheckbox As String)
        ' Unlike the other methods, this text has no leading "and", because it is the only
        ' condition after "where".
        Dim where_perdate As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            ' & turns the Integer year into text, so "'01/01/" & Year gives '01/01/Y'; style 103
            ' reads each bound as day/month/year.
            where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January maps to December of the previous year, so Month - 1 is never used as 0.
            If DateTime.Now.Month = 1 Then
                where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '" & "01/12/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'" & "31/12/" & DateTime.Now.Year - 1 & "',103)))"
            Else
                ' Called in March of Y, DaysInMonth(Y, 2) gives 28 or 29, so the window ends on
                ' the last day of February of the same year.
                where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            where_perdate = " ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If

        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & where_perdate & " order by " & colonna_orderby & " DESC", connessione)
            If stato_periodo = Periodo.da_a Then
                ' "" & value turns Nothing into an empty string and any other object into its
                ' string form, which CONVERT then parses with style 103.
                comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
                comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try
                MioDataAdapter.Fill(MioDataSet, nometabella)
                If colonnacheckbox = True Then
                    ' The inserted column takes the header the caller passes, has no expression
                    ' and starts as DBNull in every row; ordinal 0 puts it before the queried
                    ' columns.
                    MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)
                End If
            Catch ex As Exception
                ' Errors from Fill or from adding the column end here as a message box, so the
                ' returned DataSet may have no table.
                MsgBox("eccezione 3 = " & ex.Message)
            End Try
        End If
        Return MioDataSet
    End Function
#End Region

#Region "gestione_andamento_per_date_con_where_embedded_Selec_Left_Right_senza_data"
    ''' <summary>
    ''' Joins three caller-written queries with UNION ALL, which keeps duplicate rows.
    ''' colonna_orderby is appended as raw text, so it must already contain ORDER BY if ordering is
    ''' wanted, and it then sorts the combined result. No date filter is applied. Each SELECT must
    ''' yield the same number of columns with compatible types for the union to run. It is gated by
    ''' stato_stato.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_embedded_Selec_Left_Right_senza_data(select_fromInner As String, whereInner As String, groupbyInner As String, _
                                                                                        select_fromLeft As String, whereInner_left As String, groupbyLeft As String, _
                                                                                        select_fromRight As String, whereInner_right As String, groupbyRight As String, _
                                                                                        colonna_orderby As String, colonnacheckbox As Boolean, nomeHeader_colonnacheckbox As String) As DataSet
        MioDataSet = New DataSet
        If stato_stato = Stato.tutti Then
            ' Each part is select_from, where and groupby joined by spaces, so each argument must
            ' carry its own keyword (FROM, WHERE, GROUP BY) or be empty.
            comando = New SqlCeCommand("" & select_fromInner & " " & whereInner & " " & groupbyInner & " UNION ALL " & _
                                       select_fromLeft & " " & whereInner_left & " " & groupbyLeft & " UNION ALL " & _
                                       select_fromRight & " " & whereInner_right & " " & groupbyRight & " " & colonna_orderby & "", connessione)
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' There is no Try here, so a failing query raises to the caller instead of showing a
            ' message box.
            MioDataAdapter.Fill(MioDataSet, "elenco")
            If colonnacheckbox = True Then
                MioDataSet.Tables("elenco").Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)
            End If
        End If
        Return MioDataSet
    End Function
#End Region

#Region "gestione_andamento_per_date_con_where_embedded_Selec"
    ''' <summary>
    ''' Runs one caller-written query with the stato_periodo window inserted between its WHERE text
    ''' and its GROUP BY text, and fills table "elenco". Because the window starts with "and",
    ''' whereInner must already hold a WHERE clause with at least one condition. stato_stato is not
    ''' checked and exceptions are not caught. colonna_orderby is appended as given.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_embedded_Selec(_nome_DATA_select As String, _Valore_data_DA As Object, _Valore_data_A As Object, select_fromInner As String, whereInner As String, groupbyInner As String, _
                                                                  colonna_orderby As String) As DataSet
        Dim where_perdate As String = ""
        Dim where_stato As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            where_perdate = "and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/12/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'" & "31/12/" & DateTime.Now.Year - 1 & "',103)))"
            Else
                where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' The custom range uses the lowercase names @data_da and @data_a, which are the names
            ' bound below.
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If

        ' Order within the text: select/from, caller WHERE, date window, GROUP BY, then the
        ' ordering text.
        comando = New SqlCeCommand("" & select_fromInner & " " & whereInner & " " & where_perdate & " " & groupbyInner & " " & colonna_orderby & "", connessione)
        If stato_periodo = Periodo.da_a Then
            comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
            comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
        End If
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataAdapter.Fill(MioDataSet, "elenco")

        Return MioDataSet
    End Function
#End Region

#Region "gestione_andamento_per_date_con_where_embedded_Selec_Left"
    ''' <summary>
    ''' Unions two caller-written queries, each narrowed by the same stato_periodo window applied to
    ''' its own date expression: _nome_DATA_select for the first and _nome_DATA_left for the second.
    ''' Rows go into table "elenco", the Boolean column is optional, and the whole query runs only
    ''' when stato_stato is Stato.tutti.
    ''' </summary>
    Function gestione_andamento_per_date_con_where_embedded_Selec_Left(_nome_DATA_select As String, _nome_DATA_left As String, _nome_DATA_right As String, _Valore_data_DA As Object, _Valore_data_A As Object, select_fromInner As String, whereInner As String, groupbyInner As String, select_fromLeft As String, whereInner_left As String, groupbyLeft As String, _
                                                                       colonna_orderby As String, colonnacheckbox As Boolean, nomeHeader_colonnacheckbox As String) As DataSet
        Dim where_perdate As String = ""
        ' The second query has its own condition text because its date column can have a different
        ' name or table alias.
        Dim where_perdate_left As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"
            where_perdate_left = " and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year - 1 & "',103)))"
            where_perdate_left = " and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year - 1 & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            where_perdate = "and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103)))"
            where_perdate_left = "and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & DateTime.Now.Month & "/" & DateTime.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/12/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'" & "31/12/" & DateTime.Now.Year - 1 & "',103)))"
                where_perdate_left = " and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, '" & "01/12/" & DateTime.Now.Year - 1 & "',103) and convert(datetime,'" & "31/12/" & DateTime.Now.Year - 1 & "',103)))"
            Else
                where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103)))"
                where_perdate_left = " and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, '" & "01/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103) and convert(datetime,'" & DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & DateTime.Now.Month - 1 & "/" & DateTime.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then
            where_perdate = " and ((convert(datetime, " & _nome_DATA_select & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
            ' The second query gets distinct parameter names, so each placeholder in the combined
            ' command has its own binding.
            where_perdate_left = " and ((convert(datetime, " & _nome_DATA_left & ",103) between convert(datetime, @data_da_left,103) and convert(datetime,@data_a_left,103)))"
        End If

        If stato_stato = Stato.tutti Then
            ' No space is inserted between select_fromLeft and whereInner_left, so one of the two
            ' caller strings must supply it at the junction.
            comando = New SqlCeCommand("" & select_fromInner & " " & whereInner & " " & where_perdate & " " & groupbyInner & " UNION ALL " & select_fromLeft & "" & whereInner_left & " " & where_perdate_left & " " & groupbyLeft & " " & colonna_orderby & "", connessione)
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
                comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
                ' Both halves receive the same bounds, so the union covers a single date window.
                comando.Parameters.AddWithValue("@data_da_left", "" & _Valore_data_DA)
                comando.Parameters.AddWithValue("@data_a_left", "" & _Valore_data_A)
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Without a Try, errors from Fill propagate to the caller.
            MioDataAdapter.Fill(MioDataSet, "elenco")
            If colonnacheckbox = True Then
                ' The header comes from nomeHeader_colonnacheckbox, and SetOrdinal(0) places the
                ' column ahead of the union's columns.
                MioDataSet.Tables("elenco").Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "").SetOrdinal(0)
            End If
        End If
        Return MioDataSet
    End Function
#End Region


End Class
