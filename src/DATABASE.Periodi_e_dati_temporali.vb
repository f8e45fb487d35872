Imports System.Data.SqlServerCe
Partial Public Class DATABASE
#Region "Variabili"
#End Region
#Region "Metodi"
    ''' <summary>
    ''' elimina_1 deletes every row whose nomecolonna_where equals the value, not just the first
    ''' match. If two rows share the value, both are removed. It has no Try, so errors go straight
    ''' to the caller, and the count of deleted rows is discarded. The table and column names are
    ''' spliced into the text as identifiers.
    ''' </summary>
    Public Sub elimina_1(ByVal nometabella As String, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        Dim query As String = "select * from " & nometabella & ""

        comando = New SqlCeCommand(query, connessione)

        Dim cancella As String = "DELETE FROM " & nometabella & " where " & nomecolonna_where & " = @valore_uguaglianza"

        comando.CommandText = cancella
        ' The command was just created, so this is the only parameter in its collection, and its
        ' name matches the placeholder in cancella.
        comando.Parameters.AddWithValue("@valore_uguaglianza", nomeoggetto_uguaglianza)

        comando.ExecuteNonQuery()
    End Sub
    Private Sub aggiungi_parametri_periodo(ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object)
        If stato_periodo = Periodo.da_a Then
            comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
            comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
        End If
    End Sub
    ''' <summary>
    ''' This stores the choice in the shared field for later calls on this instance.
    ''' </summary>
    Public Sub cambia_analisi(ByVal analisi As analisi)
        stato_analisi = analisi
    End Sub
    ''' <summary>
    ''' This stores the choice in the shared field for later calls on this instance.
    ''' </summary>
    Public Sub cambia_stato(ByVal stato As Stato)
        stato_stato = stato
    End Sub
    ''' <summary>
    ''' stato_periodo chooses which filter branch each gestisci_dati_temporali function builds and
    ''' whether aggiungi_parametri_periodo binds dates. Set it before calling them.
    ''' </summary>
    Public Sub cambia_periodo(ByVal periodo As Periodo)
        stato_periodo = periodo
    End Sub
    ''' <summary>
    ''' The query is built as "select list FROM table where colonne_where" followed by the period
    ''' filter and resto_query. The filter starts with "and", so colonne_where must be a complete
    ''' condition such as "1=1". If stato_periodo matches no branch, the filter stays empty and only
    ''' colonne_where applies. The result is stored in the MioDataSet field and returned, so the
    ''' next call replaces the field but not the DataSet the caller already holds.
    ''' </summary>
    Public Function gestisci_dati_temporali(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal colonne_where As String, ByVal resto_query As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Dim Stringa_Where_periodi As String = ""

        ' Style 103 reads dd/mm/yyyy, and the date column is converted with the same style. The
        ' column must therefore hold values that convert that way. Both bounds come from
        ' DateTime.Now.Year at the moment of the call.
        If stato_periodo = Periodo.anno_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Here is a worked case. If the current month is 4 of year Y, DaysInMonth returns 30
            ' and the range is '01/4/Y' to '30/4/Y'. The month is not zero-padded.
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month)) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' In January, Month - 1 would be 0, which DaysInMonth rejects by throwing. For that
            ' reason December of the previous year is written out explicitly.
            If (System.DateTime.Now.Month = 1) Then
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
            Else
                ' Here is a worked case. In month 3 of year Y, DaysInMonth(Y, 2) returns 28 or 29
                ' depending on the leap year, giving '01/2/Y' to '28/2/Y' or '29/2/Y'.
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month - 1)) & "/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then

            ' Only this branch uses placeholders instead of literals. Their values are added by
            ' aggiungi_parametri_periodo once the command exists.
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"


        End If

        ' Here is a worked case. With columns "*", table "T", colonne_where "1=1" and resto_query
        ' "order by X", the text becomes "select * FROM T where 1=1 and ((convert(...) between
        ' ...)) order by X". resto_query comes after the filter, so it can hold further "and"
        ' conditions or an order by.
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & colonne_where & " " & Stringa_Where_periodi & " " & resto_query & "", connessione)
        ' This must follow the assignment above so the date parameters attach to this query's
        ' command.
        aggiungi_parametri_periodo(_Valore_data_DA, _Valore_data_A)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet()
        ' DbDataAdapter.Fill opens the connection itself if it is closed and then closes it again.
        ' The table is named after nometabella, and the checkbox step below looks it up by that
        ' same name.
        MioDataAdapter.Fill(MioDataSet, nometabella)

        If colonna_ceckbox Then
            ' The Boolean column exists only in the returned DataSet, not in the database table.
            ' SetOrdinal(0) moves it to the first position, so a grid bound to the table shows it
            ' first.
            MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)

        End If

        Return MioDataSet
    End Function
    ''' <summary>
    ''' This matches gestisci_dati_temporali except in the da_a case. There the two date values are
    ''' concatenated into the SQL text as quoted literals instead of bound as parameters, so
    ''' aggiungi_parametri_periodo is not called.
    ''' </summary>
    Public Function gestisci_dati_temporali2(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal colonne_where As String, ByVal resto_query As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Dim Stringa_Where_periodi As String = ""

        If stato_periodo = Periodo.anno_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month)) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If (System.DateTime.Now.Month = 1) Then
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
            Else
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month - 1)) & "/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then

            ' The & operator turns each Object into text, which lands between the quotes as
            ' written. A day-first string stays as it is, while other types go in as their default
            ' string form.
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '" & _Valore_data_DA & "',103) and convert(datetime,'" & _Valore_data_A & "',103)))"


        End If

        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & colonne_where & " " & Stringa_Where_periodi & " " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet()
        MioDataAdapter.Fill(MioDataSet, nometabella)

        If colonna_ceckbox Then
            MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)

        End If

        Return MioDataSet
    End Function
    ''' <summary>
    ''' This version takes no colonne_where. The period filter alone decides the where clause, and
    ''' when no period branch matches there is no where clause at all.
    ''' </summary>
    Public Function gestisci_dati_temporali3(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal resto_query As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Dim Stringa_Where_periodi As String = ""

        If stato_periodo = Periodo.anno_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month)) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If (System.DateTime.Now.Month = 1) Then
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
            Else
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month - 1)) & "/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then

            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '" & _Valore_data_DA & "',103) and convert(datetime,'" & _Valore_data_A & "',103)))"


        End If

        ' Prefixing "where 1=1" lets the filter's leading "and" stay valid. When the filter is
        ' empty the text becomes "select list FROM T  resto_query". In that case resto_query must
        ' not start with "and". An order by works in both cases.
        If Stringa_Where_periodi <> "" Then
            Stringa_Where_periodi = " where 1=1 " & Stringa_Where_periodi
        End If
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " " & Stringa_Where_periodi & " " & resto_query & "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet()
        MioDataAdapter.Fill(MioDataSet, nometabella)

        If colonna_ceckbox Then
            MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)

        End If

        Return MioDataSet
    End Function

    ''' <summary>
    ''' Two selects are joined with UNION ALL, and the same period filter is applied to each.
    ''' _nome_colonnaDATA must therefore name a convertible column in both tables, and the two
    ''' column lists must match in count. UNION ALL keeps duplicate rows from the two sides.
    ''' </summary>
    Public Function gestisci_dati_temporali_UNION(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal colonne_where As String, ByVal resto_query As String, ByVal nome_elenco_colonne_UNI As String, ByVal nometabella_UNI As String, ByVal colonne_where_UNI As String, ByVal resto_query_UNI As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet
        ' IMPOSTO IL WHERE...............................................................................................................................
        Dim Stringa_Where_periodi As String = ""

        If stato_periodo = Periodo.anno_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year) & "',103)))"

        ElseIf stato_periodo = Periodo.anno_scorso Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then
            Stringa_Where_periodi = "and ((convert(datetime," & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month)) & "/" & CStr(System.DateTime.Now.Month) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            If (System.DateTime.Now.Month = 1) Then
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CStr(System.DateTime.Now.Year - 1) & "',103) and convert(datetime,'31/12/" & CStr(System.DateTime.Now.Year - 1) & "',103)))"
            Else
                Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103) and convert(datetime,'" & CStr(System.DateTime.DaysInMonth(System.DateTime.Now.Year, System.DateTime.Now.Month - 1)) & "/" & CStr(System.DateTime.Now.Month - 1) & "/" & CStr(System.DateTime.Now.Year) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            Stringa_Where_periodi = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If


        ' Text in resto_query sits inside the first select, before UNION ALL. resto_query_UNI ends
        ' the whole statement, so anything meant to follow the union belongs there.
        comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & colonne_where & " " & Stringa_Where_periodi & " " & resto_query & " UNION ALL select " & nome_elenco_colonne_UNI & " FROM " & nometabella_UNI & " where " & colonne_where_UNI & " " & Stringa_Where_periodi & " " & resto_query_UNI & "", connessione)
        ' In da_a mode the placeholders appear in both halves of the text, and this one call adds
        ' @data_da and @data_a once to the single command.
        aggiungi_parametri_periodo(_Valore_data_DA, _Valore_data_A)

        ' IMPOSTO IL DATAADAPTER E IL CONNECTION...............................................................................................................................
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet()
        ' The filled table takes the name nometabella even though its rows come from both tables.
        MioDataAdapter.Fill(MioDataSet, nometabella)

        If colonna_ceckbox Then
            ' As in the other functions, the added Boolean column lives only in the DataSet and is
            ' moved to the first position.
            MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)
        End If

        Return MioDataSet
    End Function

#End Region
End Class
