' Builds and runs filtered SELECT queries against a SQL Server Compact connection and returns the
' rows in a DataSet table named "elenco". Each function clears the two grids passed in and builds
' an optional date-range clause from the class member stato_periodo. Only when stato_stato is
' Stato.tutti does it join table and column names into the SQL text, pass the compared values as
' parameters, and fill the result. The command, adapter and DataSet are class members (comando,
' MioDataAdapter, MioDataSet), so each call replaces the ones the previous call left.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE



  


    ''' <summary>
    ''' Returns rows of nometabella where nomecolonna_con_where equals colonna_uguaglianza_where and
    ''' nomecolonna_con_and equals colonna_uguale_and, limited to the period chosen by
    ''' stato_periodo. _Valore_data_DA and _Valore_data_A are read only for Periodo.da_a. When
    ''' DESIGN is True no Return is reached, so the function yields Nothing.
    ''' </summary>
    Public Function Gestione_andamento_con_and_2_senza_GB(ByRef DGV_dati As DataGridView, ByRef DGV_supporto As DataGridView, ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguale_and As String) As DataSet
        
        
        Dim stringa_periodo As String



        If DESIGN = False Then
            DGV_dati.Columns.Clear()

            DGV_supporto.Columns.Clear()
            DGV_supporto.DataSource = Nothing


            ' Stays empty when stato_periodo matches none of the five periods below, so the query
            ' then has no date limit.
            stringa_periodo = ""


            ' A new DataSet on each call keeps Fill from appending to the rows of an earlier
            ' "elenco" table. If the query is skipped, this empty DataSet, with no tables, is what
            ' gets returned.
            MioDataSet = New DataSet()

            If stato_periodo = Periodo.anno_corrente Then

                ' Every period clause starts with "and" so it can be appended after the equality
                ' conditions. Style 103 makes convert read the text as day/month/year, and BETWEEN
                ' includes both end dates.
                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year & "',103)))"

            Else

                If stato_periodo = Periodo.anno_scorso Then

                    stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"

                Else

                    If stato_periodo = Periodo.mese_corrente Then

                        ' The last day comes from DaysInMonth, for example 30 for a thirty-day
                        ' month or 29 for February in a leap year. Month numbers are written
                        ' without a leading zero.
                        stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103)))"

                    Else

                        If stato_periodo = Periodo.mese_scorso Then
                            ' January is handled on its own because Month - 1 would be 0, which
                            ' DaysInMonth rejects with an ArgumentOutOfRangeException. The range
                            ' becomes December of the previous year instead.
                            If System.DateTime.Now.Month = 1 Then
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"
                            Else
                                ' Example: when run in March, this gives 01/2/year through
                                ' 28/2/year, or through 29/2 in a leap year.
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103)))"

                            End If

                        Else

                            If stato_periodo = Periodo.da_a Then

                                ' Only this period uses parameters, and they are filled from
                                ' _Valore_data_DA and _Valore_data_A further down.
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

                            End If
                        End If
                    End If
                End If
            End If

            If stato_stato = Stato.tutti Then

                ' Table and column names are spliced into the text exactly as given, while the
                ' compared values go through parameters. The command runs on connessione in
                ' whatever state the class holds it.
                comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where (" & nomecolonna_con_where & " =@valore_where) and (" & nomecolonna_con_and & " =@valore_and) " & stringa_periodo & "", connessione)
                ' If(x, "") replaces Nothing with an empty string, so the parameter always gets a
                ' value. A missing value therefore matches only rows whose column holds an empty
                ' string.
                comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
                comando.Parameters.AddWithValue("@valore_and", If(colonna_uguale_and, ""))
                If stato_periodo = Periodo.da_a Then
                    ' Concatenating with "" turns the Object into its string form, and Nothing
                    ' gives "". The SQL then converts that text with style 103, so it has to be in
                    ' day/month/year form.
                    comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
                    comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
                End If
       

                MioDataAdapter = New SqlCeDataAdapter(comando)
                ' Fill opens connessione itself if it is closed and closes it again afterwards.
                MioDataAdapter.Fill(MioDataSet, "elenco")
               
            End If
           
            Return (MioDataSet)

        Else


        End If

    End Function

    ''' <summary>
    ''' Builds and runs the same query as Gestione_andamento_con_and_2_senza_GB, with the same
    ''' parameters and period handling, and also returns Nothing when DESIGN is True.
    ''' </summary>
    Public Function Gestione_andamento_con_and_2(ByRef DGV_dati As DataGridView, ByRef DGV_supporto As DataGridView, ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguale_and As String) As DataSet
        Dim stringa_periodo As String



        If DESIGN = False Then
            DGV_dati.Columns.Clear()

            DGV_supporto.Columns.Clear()
            DGV_supporto.DataSource = Nothing


            stringa_periodo = ""


            MioDataSet = New DataSet()

            If stato_periodo = Periodo.anno_corrente Then

                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year & "',103)))"

            Else

                If stato_periodo = Periodo.anno_scorso Then

                    stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"

                Else

                    If stato_periodo = Periodo.mese_corrente Then

                        stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103)))"

                    Else

                        If stato_periodo = Periodo.mese_scorso Then
                            ' As above, January falls back to December of the previous year so
                            ' that DaysInMonth is never called with month 0.
                            If System.DateTime.Now.Month = 1 Then
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"
                            Else
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103)))"

                            End If

                            
                        Else

                            If stato_periodo = Periodo.da_a Then

                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

                            End If
                        End If
                    End If
                End If
            End If

            If stato_stato = Stato.tutti Then

                ' The SQL text and parameter set match the first function exactly.
                comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where (" & nomecolonna_con_where & " =@valore_where) and (" & nomecolonna_con_and & " =@valore_and) " & stringa_periodo & "", connessione)
                comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
                comando.Parameters.AddWithValue("@valore_and", If(colonna_uguale_and, ""))
                If stato_periodo = Periodo.da_a Then
                    comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
                    comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
                End If


                MioDataAdapter = New SqlCeDataAdapter(comando)
                MioDataAdapter.Fill(MioDataSet, "elenco")

            End If

            ' Returns the empty DataSet when stato_stato is not Stato.tutti.
            Return (MioDataSet)

        Else


        End If

    End Function
    ''' <summary>
    ''' Adds a third equality, nomecolonna_con_and2 = colonna_uguale_and2, and groups the rows by
    ''' group_by. nome_elenco_colonne must then list only grouped columns or aggregates, or the
    ''' query fails when it runs.
    ''' </summary>
    Public Function Gestione_andamento_con_and_2_dueand(ByRef DGV_dati As DataGridView, ByRef DGV_supporto As DataGridView, ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal colonna_uguaglianza_where As String, ByVal nomecolonna_con_and As String, ByVal colonna_uguale_and As String, ByVal nomecolonna_con_and2 As String, ByVal colonna_uguale_and2 As String, ByVal group_by As String) As DataSet


        Dim stringa_periodo As String



        If DESIGN = False Then
            DGV_dati.Columns.Clear()

            DGV_supporto.Columns.Clear()
            DGV_supporto.DataSource = Nothing


            stringa_periodo = ""


            MioDataSet = New DataSet()

            If stato_periodo = Periodo.anno_corrente Then

                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year & "',103)))"

            Else

                If stato_periodo = Periodo.anno_scorso Then

                    stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/01/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"

                Else

                    If stato_periodo = Periodo.mese_corrente Then

                        stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month) & "/" & System.DateTime.Now.Month & "/" & System.DateTime.Now.Year & "',103)))"

                    Else

                        If stato_periodo = Periodo.mese_scorso Then
                            If System.DateTime.Now.Month = 1 Then
                                ' The same December fallback for January applies here.
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/12/" & System.DateTime.Now.Year - 1 & "',103) and convert(datetime,'31/12/" & System.DateTime.Now.Year - 1 & "',103)))"
                            Else
                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, '01/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103) and convert(datetime,'" & System.DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1) & "/" & System.DateTime.Now.Month - 1 & "/" & System.DateTime.Now.Year & "',103)))"

                            End If

                        Else

                            If stato_periodo = Periodo.da_a Then

                                stringa_periodo = "and ((convert(datetime, " & _nome_colonnaDATA & ",103) between convert(datetime, @data_da,103) and convert(datetime,@data_a,103)))"

                            End If
                        End If
                    End If
                End If
            End If

            If stato_stato = Stato.tutti Then

                ' GROUP BY follows the period clause, so the date filter acts on rows before they
                ' are grouped. An empty group_by would leave a bare GROUP BY that the engine
                ' rejects.
                comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where (" & nomecolonna_con_where & " =@valore_where) and (" & nomecolonna_con_and & " =@valore_and) and (" & nomecolonna_con_and2 & " =@valore_and2) " & stringa_periodo & " GROUP BY " & group_by & "", connessione)
                comando.Parameters.AddWithValue("@valore_where", If(colonna_uguaglianza_where, ""))
                comando.Parameters.AddWithValue("@valore_and", If(colonna_uguale_and, ""))
                ' Nothing becomes "" here too, so with no value the third condition only matches
                ' rows whose column is an empty string.
                comando.Parameters.AddWithValue("@valore_and2", If(colonna_uguale_and2, ""))
                If stato_periodo = Periodo.da_a Then
                    comando.Parameters.AddWithValue("@data_da", "" & _Valore_data_DA)
                    comando.Parameters.AddWithValue("@data_a", "" & _Valore_data_A)
                End If


                MioDataAdapter = New SqlCeDataAdapter(comando)
                ' Grouped rows go into the same "elenco" table name used by the other two
                ' functions.
                MioDataAdapter.Fill(MioDataSet, "elenco")

            End If

            Return (MioDataSet)

        Else


        End If

    End Function
    
End Class
