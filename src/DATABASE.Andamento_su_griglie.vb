' Fetches table rows that fall inside a date period from a SQL Server Compact database, and
' returns them in the shared MioDataSet through the shared comando, MioDataAdapter and connessione
' fields. Each function first turns the class-level stato_periodo into an SQL date fragment. It
' then runs the query only when stato_stato is Stato.tutti; otherwise it returns an empty DataSet.
' The first function excludes given values on four columns, sorts the rows and prepends a Boolean
' column. The other two clear two grids and put rows matching one column into a table named
' elenco.
Imports System.Data.SqlServerCe
Imports System.Windows.Forms
Partial Public Class DATABASE


    ''funzione andamenti  per date con 3 and 
    ''ricerca tutti contenuti in un periodo e ordinati per la colonna _nome_colonnaDATA
    ''la colonna _nome_colonnaDATA è in formato adatto per comparare i periodi
    ''il nome e cognome è separata
    ''_Valore_data zzzzzzz_DA è la data INIZIO periodo ricerca in formato date
    ''_Valore_data zzzzzzz_A è la data FINE periodo ricerca in formato date
    ''CONVERT(DATETIME,TM.data_ultima_modifica ,103) è molto inportante e deve essere usato per  comparare le date
    Public Function gestione_andamento_per_date_con_3_and_diverso_orderby(_nome_colonnaDATA As String, _Valore_data_DA As Object, _Valore_data_A As Object, nome_elenco_colonne As String, nometabella As String, nomecolonna_con_where As String, colonna_uguaglianza_where As String, nomecolonna_con_and As String, colonna_uguaglianza_and As String, nomecolonna_con_and2 As String, colonna_uguaglianza_and2 As String, nomecolonna_con_and3 As String, colonna_uguaglianza_and3 As String, colonna_orderby As String)
        ' Stays empty when stato_periodo matches none of the branches below, so the query then has
        ' no date restriction.
        Dim ricerca_dati_per_data As String = ""
        ' A fresh DataSet replaces the shared field on each call, so a DataSet returned by an
        ' earlier call is left untouched.
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            ' Style 103 makes CONVERT read strings as day/month/year. Both the column and the
            ' bounds go through it, so dates are compared as datetimes, not as text. Here the
            ' bounds span 1 January to 31 December of the current year.
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            ' Same range as above, shifted to the previous year.
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Months are not zero padded: with Now in month 4 the range is '01/4/Y' to '30/4/Y'.
            ' The last day comes from DaysInMonth, so months of 28, 29, 30 and 31 days all end
            ' correctly.
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month), String) & "/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            ' January needs its own branch because Month - 1 would give 0, which DaysInMonth
            ' rejects. The previous month is then December of the previous year.
            If DateTime.Now.Month = 1 Then
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
            Else
                ' With Now in month 3 of a leap year this yields '01/2/Y' to '29/2/Y'.
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1), String) & "/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' Only this branch uses placeholders. Their values are bound further down under the
            ' same stato_periodo check, so the two checks must stay in step.
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If
        ' Any other stato_stato skips the query and returns the empty DataSet created above.
        If stato_stato = Stato.tutti Then
            ' Column, table and order-by names are concatenated as given, so they must be valid
            ' SQL text; only the compared values go in as parameters. All four conditions use <>,
            ' keeping rows whose values differ from every supplied one. The date fragment brings
            ' its own leading and.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " <> @valore_where " & ricerca_dati_per_data & " and " & nomecolonna_con_and & " <> @valore_and and " & nomecolonna_con_and2 & " <> @valore_and2 and " & nomecolonna_con_and3 & " <> @valore_and3 order by " & colonna_orderby & "", connessione)
            ' If() maps Nothing to an empty string, so the comparison is against '' rather than
            ' NULL.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            comando.Parameters.AddWithValue("@valore_and3", If(colonna_uguaglianza_and3, ""))
            If stato_periodo = Periodo.da_a Then
                ' CStr turns the Object into text for CONVERT style 103, so the caller's value
                ' must read as day/month/year once it is a string.
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            ' The adapter opens and closes connessione itself during Fill if the connection is
            ' closed.
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Fill names the result table after nometabella, and the next line relies on that name
            ' to find it.
            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' Adds a Boolean column whose name is a single space and which has no expression;
            ' SetOrdinal(0) moves it before the fetched columns. Rows already loaded get no value
            ' in it.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If
        Return MioDataSet
    End Function

    ''funzione per SOLO prima  ricerca dei dati pronti ad essere visualizzati su DGV_supporto
    ''ricerca tutti contenuti in un periodo e ordinati per la colonna _nome_colonnaDATA
    ''la colonna _nome_colonnaDATA è in formato adatto per comparare i periodi
    ''il nome e cognome è separata
    ''_Valore_data zzzzzzz_DA è la data INIZIO periodo ricerca in formato date
    ''_Valore_data zzzzzzz_A è la data FINE periodo ricerca in formato date
    ''CONVERT(DATETIME,TM.data_ultima_modifica ,103) è molto inportante e deve essere usato per  comparare le date
    Public Function Gestione_andamento(ByRef DGV_dati As DataGridView, ByRef DGV_supporto As DataGridView, _nome_colonnaDATA As String, _Valore_data_DA As Object, _Valore_data_A As Object, nome_elenco_colonne As String, nometabella As String, nomecolonna_con_where As String, colonna_uguaglianza_where As String) As DataSet
        ' Both grids lose their columns, and DGV_supporto loses its data source, before any query
        ' runs, so they are cleared even when stato_stato prevents the fetch.
        DGV_dati.Columns.Clear()
        DGV_supporto.Columns.Clear()
        DGV_supporto.DataSource = Nothing

        Dim ricerca_dati_per_data As String = ""

        MioDataSet = New DataSet


        If stato_periodo = Periodo.anno_corrente Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month), String) & "/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
            Else
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1), String) & "/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        If stato_stato = Stato.tutti Then
            ' Unlike the first function, this keeps only rows equal to the given value and has no
            ' order by. The date fragment is appended right after the single condition.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore_where " & ricerca_dati_per_data & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            ' Binding matches the placeholder branch above; other periods put no @data_da or
            ' @data_a in the SQL.
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' The result table is named elenco whatever nometabella is, so callers read
            ' Tables("elenco").
            MioDataAdapter.Fill(MioDataSet, "elenco")
        End If


        ' When stato_stato is not tutti the DataSet holds no elenco table, and Tables("elenco")
        ' returns Nothing for the caller.
        Return MioDataSet
    End Function
    ''funzione per SOLO prima  ricerca dei dati pronti ad essere visualizzati su DGV_supporto
    ''ricerca tutti contenuti in un periodo e ordinati per la colonna _nome_colonnaDATA
    ''la colonna _nome_colonnaDATA è in formato adatto per comparare i periodi
    ''il nome e cognome è separata
    ''_Valore_data zzzzzzz_DA è la data INIZIO periodo ricerca in formato date
    ''_Valore_data zzzzzzz_A è la data FINE periodo ricerca in formato date
    ''CONVERT(DATETIME,TM.data_ultima_modifica ,103) è molto inportante e deve essere usato per  comparare le date
    Public Function Gestione_andamento_due_dataset(ByRef DGV_dati As DataGridView, ByRef DGV_supporto As DataGridView, _nome_colonnaDATA As String, _Valore_data_DA As Object, _Valore_data_A As Object, nome_elenco_colonne As String, nometabella As String, nomecolonna_con_where As String, colonna_uguaglianza_where As String) As DataSet
        ' Repeats Gestione_andamento step for step: the same grid clearing, date fragment, single
        ' equality filter and elenco table.
        DGV_dati.Columns.Clear()
        DGV_supporto.Columns.Clear()
        DGV_supporto.DataSource = Nothing

        Dim ricerca_dati_per_data As String = ""

        MioDataSet = New DataSet


        If stato_periodo = Periodo.anno_corrente Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_corrente Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month), String) & "/" & CType(DateTime.Now.Month, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then
            If DateTime.Now.Month = 1 Then
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & CType(DateTime.Now.Year - 1, String) & "',103) and convert(datetime,'31/12/" & CType(DateTime.Now.Year - 1, String) & "',103)))"
            Else
                ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, '01/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103) and convert(datetime,'" & CType(DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1), String) & "/" & CType(DateTime.Now.Month - 1, String) & "/" & CType(DateTime.Now.Year, String) & "',103)))"
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ricerca_dati_per_data = "and ((convert(datetime, " + _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"
        End If


        ' As in the other functions, only Stato.tutti leads to a query.
        If stato_stato = Stato.tutti Then
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore_where " & ricerca_dati_per_data & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Same table name as Gestione_andamento, so callers can read either result the same
            ' way.
            MioDataAdapter.Fill(MioDataSet, "elenco")
        End If


        Return MioDataSet
    End Function


End Class
