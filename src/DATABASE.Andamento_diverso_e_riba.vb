Imports System.Data.SqlServerCe
Imports System.Net.Mail
Imports System.Data.Common
Imports System.Data.OleDb
Partial Public Class DATABASE

    ''' <summary>
    ''' Builds and runs one filtered SELECT on the shared connection and returns the class-level
    ''' MioDataSet, which is replaced on each call. A row is kept when nomecolonna_con_where equals
    ''' the first value, nomecolonna_con_and differs from the second, nomecolonna_con_and2 equals
    ''' the third, and it falls in the date range chosen by stato_periodo. No ORDER BY is added, so
    ''' row order is left to the engine. Column and table names are spliced into the SQL text as
    ''' given, so they must be valid SQL.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_serza_order_diverso(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguaglianza_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguaglianza_and2 As String, ByVal colonnacheckbox As Boolean) As DataSet


        ' Stays empty when stato_periodo matches none of the branches below, and then the query
        ' has no date filter. Each non-empty value starts with "and", so it must follow an
        ' existing WHERE predicate.
        Dim condizione_data_query As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            ' Style 103 makes convert read text as dd/mm/yyyy, so both the column text and the
            ' built literals are day-first. The current-year range runs from 01/01 to 31/12.
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            ' The same range shifted back one year. Date.Now.Year - 1 is evaluated before the
            ' concatenation.
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then
            'mese corrente 
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            'mese scorso
            If Date.Now.Month = 1 Then
                ' In January the previous month is December of the previous year, so the bounds
                ' are fixed at 01/12 and 31/12. Using Month - 1 here would give month 0.
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                ' Otherwise Month - 1 gives the previous month of the same year and DaysInMonth
                ' gives its last day. Run in March, the range is 01/2 to 28/2, or 29/2 in a leap
                ' year.
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If

        ElseIf stato_periodo = Periodo.da_a Then
            ' The only branch whose bounds are parameters. They are bound below only in this same
            ' case, so the placeholders and their values always appear together.
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If


        ' With any other stato_stato the query is skipped and the fresh, empty DataSet is
        ' returned.
        If stato_stato = Stato.tutti Then

            ' Clause order is: equality on the first column, then the date range, then inequality
            ' on the second column, then equality on the third.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore_where " & condizione_data_query & " and " & nomecolonna_con_and & " <> @valore_and and " & nomecolonna_con_and2 & " = @valore_and2", connessione)
            ' If(x, "") turns a Nothing argument into an empty string, so a missing value compares
            ' against '' and not against NULL.
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            comando.Parameters.AddWithValue("@valore_and", If(colonna_uguaglianza_and, ""))
            comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguaglianza_and2, ""))
            If stato_periodo = Periodo.da_a Then
                ' CStr hands the bounds to convert(...,103) as text, so the values passed in must
                ' have a day-first string form.
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            ' The adapter is kept in a shared field and is overwritten by the next call to any of
            ' these methods.
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try

                ' Fill creates a table named after nometabella inside the DataSet, with one row
                ' per result.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                If colonnacheckbox = True Then

                    ' Added after Fill, so the query is unaffected. The empty expression makes it
                    ' an ordinary column whose values start as DBNull, and SetOrdinal(0) moves it
                    ' ahead of the selected columns.
                    MioDataSet.Tables(nometabella).Columns.Add(" ",
                            GetType(Boolean), "").SetOrdinal(0)

                End If
            Catch ex As Exception
                ' Errors are shown in a message box and not rethrown, so the caller still gets the
                ' DataSet, possibly without the table. The next method shows the same "eccezione
                ' 2" text.
                MsgBox("eccezione 2 = " & ex.Message)
            End Try
        End If
        Return MioDataSet
    End Function
#Region "gestioni andamenti restituiti per date"

    ''' <summary>
    ''' Same flow as the method above, but with a single equality filter plus the date range, and
    ''' rows sorted descending by colonna_orderby.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean) As DataSet


        ' Left empty when no period branch matches, giving an unfiltered date range.
        Dim condizione_data_query As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then
            'mese corrente 
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            'mese scorso
            If Date.Now.Month = 1 Then
                ' In January this wraps to December of the previous year, avoiding month 0.
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If

        ElseIf stato_periodo = Periodo.da_a Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If


        ' Only Stato.tutti runs the query; otherwise an empty DataSet is returned.
        If stato_stato = Stato.tutti Then

            ' ORDER BY comes after the date condition, and DESC is fixed, so the largest values of
            ' colonna_orderby come first.
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " = @valore_where " & condizione_data_query & " order by " & colonna_orderby & " " & "DESC", connessione)
            comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try

                ' The table name in the DataSet matches nometabella, which the checkbox step below
                ' relies on.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                If colonnacheckbox = True Then

                    MioDataSet.Tables(nometabella).Columns.Add(" ",
                            GetType(Boolean), "").SetOrdinal(0)

                End If
            Catch ex As Exception
                MsgBox("eccezione 2 = " & ex.Message)
            End Try
        End If
        Return MioDataSet
    End Function

    ''' <summary>
    ''' Unlike the two methods above, nomecolonna_con_where is inserted as a bare expression with no
    ''' bound comparison value, so the caller must pass a complete boolean condition. The checkbox
    ''' column takes its header from nomeHeader_colonnacheckbox. The declared return type is Object,
    ''' but the value is always MioDataSet.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_riba(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As Object


        Dim condizione_data_query As String = ""
        MioDataSet = New DataSet
        If stato_periodo = Periodo.anno_corrente Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & DateTime.Now.Year & "',103)))"


        ElseIf stato_periodo = Periodo.anno_scorso Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"

        ElseIf stato_periodo = Periodo.mese_corrente Then
            'mese corrente 
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month) & "/" & Date.Now.Month & "/" & Date.Now.Year & "',103)))"

        ElseIf stato_periodo = Periodo.mese_scorso Then
            'mese scorso
            If Date.Now.Month = 1 Then
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & Date.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & Date.Now.Year - 1 & "',103)))"
            Else
                condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103) and convert(datetime,'" & Date.DaysInMonth(Date.Now.Year, Date.Now.Month - 1) & "/" & Date.Now.Month - 1 & "/" & Date.Now.Year & "',103)))"

            End If

        ElseIf stato_periodo = Periodo.da_a Then
            condizione_data_query = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

        End If


        If stato_stato = Stato.tutti Then

            ' With no period match the WHERE holds only the caller's expression. Otherwise it
            ' reads "expression and (date range)".
            comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " " & condizione_data_query & " order by " & colonna_orderby & " " & "DESC", connessione)
            If stato_periodo = Periodo.da_a Then
                comando.Parameters.AddWithValue("@data_da", CStr(_Valore_data_DA))
                comando.Parameters.AddWithValue("@data_a", CStr(_Valore_data_A))
            End If
            MioDataAdapter = New SqlCeDataAdapter(comando)
            Try

                ' Fill runs inside the Try, so database errors reach the message box rather than
                ' the caller.
                MioDataAdapter.Fill(MioDataSet, nometabella)
                If colonnacheckbox = True Then

                    ' If the result already has a column with this name, Add throws, and the error
                    ' lands in the Catch below.
                    MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox,
                            GetType(Boolean), "").SetOrdinal(0)

                End If
            Catch ex As Exception
                ' "eccezione 3" sets this method's failures apart from the other two, which both
                ' show "eccezione 2".
                MsgBox("eccezione 3 = " & ex.Message)
            End Try
        End If


        ' Callers must cast the result to DataSet to reach its tables.
        Return MioDataSet
    End Function

#End Region
End Class
