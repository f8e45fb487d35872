' Builds and runs filtered, grouped or ordered SELECT queries against a SQL Server Compact
' connection and returns the rows in a DataSet. Each of the four functions first turns the shared
' stato_periodo member into a date-range SQL fragment on a caller-named date column. Then, only
' when the shared stato_stato member equals Stato.tutti, it appends that fragment to a query whose
' equality values and any custom range bounds are bound as parameters. The functions assign the
' class members MioDataSet, comando and MioDataAdapter and read connessione, so each call on the
' same instance replaces the previous call's command and result set. stato_periodo and stato_stato
' must be set before any call.
Imports System.Data.SqlServerCe
Imports System.Data.OleDb
Partial Public Class DATABASE





#Region " gestione_andamento_per_date_con_where2 non_commentato"


    'NON TOCCARE--BELLA DAVVERO, non togliere mai il whre1 e il where2
    Public Function gestione_andamento_per_date_con_where2(ByVal _nome_colonnaDATA As String, _
    ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, _
    ByVal nometabella As String, ByVal nomecolonna_con_where As String, _
    ByVal colonna_uguaglianza_where As String, ByVal nome_elenco_colonne2 As String)

        ' Stays empty when stato_periodo matches none of the branches below, so the query then has
        ' no date restriction at all.
        Dim condizionedata As String = ""

        ' A fresh DataSet is created on every call and assigned to the shared member; if
        ' stato_stato is not Stato.tutti, it is returned with no tables.
        MioDataSet = New DataSet
        'se stato pagare,tutte o altro stato la data deve essere quella di scadenza x avere scadenza_da o altro  ma x la situazione effettiva deve essere quella incasso/pagamento effettivo  se le x_data_DA e A sono valorizzate 
        'se nome colonna con Data è quella di pagamento effettivo vuol dire che si stanno visualizzando le fatture pagate
        If stato_periodo = Periodo.anno_corrente Then

            ' Style 103 reads text as dd/mm/yyyy, and BETWEEN includes both ends, so the range
            ' runs from 1 January to 31 December of the current year. The date column is converted
            ' with the same style, so its values must be in that form.
            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & _
                             "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & _
                         "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            ' The bounds come from the current month. In April this gives '01/4/yyyy' to
            ' '30/4/yyyy', with the last day taken from Date.DaysInMonth, so February yields 28 or
            ' 29.
            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & _
                              "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then

            ' In January, Month - 1 would be 0, so the previous month is handled separately as
            ' December of the previous year.
            If Date.Now.Month = 1 Then

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & _
                                 "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

            Else

                ' Otherwise the month before is used in the same year. In March, Month - 1 = 2 and
                ' DaysInMonth(year, 2) gives the end day, so the range is '01/2/yyyy' to
                ' '28/2/yyyy' or '29/2/yyyy'.
                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & _
                                 "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            ' Only the custom range uses parameters. @data_da and @data_a are added to the command
            ' below only in this case, so both checks on Periodo.da_a must stay in step.
            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        ' Any other stato_stato value skips the query entirely and leaves the new DataSet empty.
        If stato_stato = Stato.tutti Then

            ' The date fragment begins with "and", so it can be appended straight after the
            ' equality condition. GROUP BY uses a separate column list, which must fit the
            ' selected list for the query to run.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & condizionedata & " GROUP BY " & nome_elenco_colonne2 & "", connessione)
            ' A Nothing filter value is replaced by an empty string, so the parameter always
            ' carries a value.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                ' Each bound is converted with CStr and falls back to an empty string when that
                ' yields Nothing. The database then parses the text with style 103, so callers
                ' should pass dd/mm/yyyy values.
                comando.Parameters.AddWithValue("@data_da", If(CStr(_Valore_data_DA), ""))
                comando.Parameters.AddWithValue("@data_a", If(CStr(_Valore_data_A), ""))
            End If



            ' The adapter takes the command built above, with its parameters, as its select
            ' command.
            MioDataAdapter = New SqlCeDataAdapter(comando)

            ' Fill opens and closes the connection itself if it is closed, and names the resulting
            ' DataTable after the queried table.
            MioDataAdapter.Fill(MioDataSet, nometabella)

        End If

        ' The function is declared without an As clause, so it returns Object and callers must
        ' cast the result to DataSet.
        Return MioDataSet

    End Function


    ''' <summary>
    ''' This has the same filtering as gestione_andamento_per_date_con_where2, but it uses a fixed
    ''' table name.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where2_embedded(ByVal _nome_colonnaDATA As String, _
        ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, _
        ByVal nometabella As String, ByVal nomecolonna_con_where As String, _
        ByVal colonna_uguaglianza_where As String, ByVal nome_elenco_colonne2 As String)

        ' Same date-range construction as the function above; only the name of the resulting
        ' DataTable differs.
        Dim condizionedata As String = ""

        MioDataSet = New DataSet
        'se stato pagare,tutte o altro stato la data deve essere quella di scadenza x avere scadenza_da o altro  ma x la situazione effettiva deve essere quella incasso/pagamento effettivo  se le x_data_DA e A sono valorizzate 
        'se nome colonna con Data è quella di pagamento effettivo vuol dire che si stanno visualizzando le fatture pagate
        If stato_periodo = Periodo.anno_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & _
                             "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & _
                         "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & _
                              "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then

            If Date.Now.Month = 1 Then

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & _
                                 "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

            Else

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & _
                                 "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            ' As in the first function, the parameter names here must match the ones added when
            ' stato_periodo is Periodo.da_a.
            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        If stato_stato = Stato.tutti Then

            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & condizionedata & " GROUP BY " & nome_elenco_colonne2 & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(CStr(_Valore_data_DA), ""))
                comando.Parameters.AddWithValue("@data_a", If(CStr(_Valore_data_A), ""))
            End If

            MioDataAdapter = New SqlCeDataAdapter(comando)

            ' The rows land in a DataTable named "elenco" whatever nometabella is, so callers read
            ' them from that table name.
            MioDataAdapter.Fill(MioDataSet, "elenco")

        End If

        Return MioDataSet

    End Function

    ''' <summary>
    ''' Works like the "elenco" variant above, but adds a caller-supplied condition fragment,
    ''' restoquery, between the equality filter and the date range.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_DUEwhere2_embedded(ByVal _nome_colonnaDATA As String, _
            ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, _
            ByVal nometabella As String, ByVal nomecolonna_con_where As String, _
            ByVal colonna_uguaglianza_where As String, ByVal restoquery As String, ByVal nome_elenco_colonne2 As String)

        Dim condizionedata As String = ""

        MioDataSet = New DataSet
        'se stato pagare,tutte o altro stato la data deve essere quella di scadenza x avere scadenza_da o altro  ma x la situazione effettiva deve essere quella incasso/pagamento effettivo  se le x_data_DA e A sono valorizzate 
        'se nome colonna con Data è quella di pagamento effettivo vuol dire che si stanno visualizzando le fatture pagate
        If stato_periodo = Periodo.anno_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & _
                             "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & _
                         "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & _
                              "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then

            If Date.Now.Month = 1 Then

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & _
                                 "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

            Else

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & _
                                 "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        If stato_stato = Stato.tutti Then

            ' restoquery is inserted as raw text directly after "and", so it must be a non-empty,
            ' complete boolean expression. The date fragment then follows with its own leading
            ' "and".
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where and " & restoquery & " " & condizionedata & " GROUP BY " & nome_elenco_colonne2 & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(CStr(_Valore_data_DA), ""))
                comando.Parameters.AddWithValue("@data_a", If(CStr(_Valore_data_A), ""))
            End If

            MioDataAdapter = New SqlCeDataAdapter(comando)

            MioDataAdapter.Fill(MioDataSet, "elenco")

        End If

        Return MioDataSet

    End Function


    ''' <summary>
    ''' Filters on two equality columns plus the period. It sorts the rows instead of grouping them
    ''' and adds a Boolean column to the front of the result table.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_and_orderby(ByVal _nome_colonnaDATA As String, _
        ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, _
        ByVal nometabella As String, ByVal nomecolonna_con_where As String, _
        ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal colonna_orderby As String)

        Dim condizionedata As String = ""

        MioDataSet = New DataSet
        'se stato pagare,tutte o altro stato la data deve essere quella di scadenza x avere scadenza_da o altro  ma x la situazione effettiva deve essere quella incasso/pagamento effettivo  se le x_data_DA e A sono valorizzate 
        'se nome colonna con Data è quella di pagamento effettivo vuol dire che si stanno visualizzando le fatture pagate
        If stato_periodo = Periodo.anno_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year & _
                             "',103) and convert(datetime,'31/12/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.anno_scorso Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & _
                         "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"


        ElseIf stato_periodo = Periodo.mese_corrente Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & _
                              "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"
        ElseIf stato_periodo = Periodo.mese_scorso Then

            If Date.Now.Month = 1 Then

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & _
                                 "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

            Else

                condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & _
                                 "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If
        ElseIf stato_periodo = Periodo.da_a Then

            condizionedata = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If

        If stato_stato = Stato.tutti Then

            ' Here the date fragment sits between the two equality tests, and its leading "and"
            ' joins it to the first test. When no period applies, the fragment is empty and the
            ' second "and" joins the two tests directly.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore_where " & condizionedata & " and " & nomecolonna_con_and & " =@valore_and order by  " & colonna_orderby & "", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", If(CStr(_Valore_data_DA), ""))
                comando.Parameters.AddWithValue("@data_a", If(CStr(_Valore_data_A), ""))
            End If
            ' The second equality value gets the same fallback from Nothing to an empty string as
            ' the first.
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))

            MioDataAdapter = New SqlCeDataAdapter(comando)

            MioDataAdapter.Fill(MioDataSet, nometabella)
            ' After filling, a Boolean column named with a single space and an empty expression is
            ' added and moved to ordinal 0, so it becomes the first column of the returned table.
            ' Its values are not set here.
            MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "").SetOrdinal(0)
        End If

        ' The table inside is named after nometabella, unlike the "elenco" variants.
        Return MioDataSet

    End Function

#End Region

End Class
