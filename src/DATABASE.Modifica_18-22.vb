Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    '''  MODIFICA il valore di una colonna(campo) con uguaglianza specificata in una riga di una tabella specificata
    ''' </summary>
    ''' <param name="nometabella">Nome della tabella dove vogliamo modificare il campo di un record.</param>
    ''' <param name="nomecolonna1, nomecolonna2, ..., nomecolonnaN">Nomi dei campi(colonne) dove vogliamo modificare.</param>
    ''' <param name="PARAM_1, PARAM_2, ..., PARAM_N">Nomi dei parametri da passare alla query.</param>
    ''' <param name="nomecolonna_where">Nome della colonna nella quale faremo la condizione di uguaglianza.</param>
    ''' <param name="nomeoggetto_uguaglianza">Nome dell'oggetto da confrontare durante la condizione di uguaglianza.</param>    
    Public Sub modifica_18(ByVal nometabella As String, _
                          ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                          ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                          ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                          ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                          ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                          ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                          ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                          ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                          ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                           ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' Everything up to and including the update is inside this Try. A failing statement (a
        ' wrong table or column name, a closed connection, a value of the wrong type) is rethrown
        ' from the Catch, so the caller learns that the row was left unchanged.
        Try
            Dim stringa_select As String = "select * from " & nometabella & ""

            ' A new command on each call starts with an empty parameter collection. Reusing the
            ' previous command would keep the parameters of the earlier call next to the new ones.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(stringa_select, connessione)

            'dichiaro stringa dove conterrà l'istruzione di inserimento.
            Dim stringa_inserimento As String

            'costruisco la stringa di inserimento.
            stringa_inserimento = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & _
            nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & _
            nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18" & _
             " where " & nomecolonna_where & " = @PARAM_WHERE"

            ' The nth column in the update text reads its value from @PARAM_n, so each name added
            ' here must match the one written into the text. Only the values travel as parameters.
            ' The table and column names are joined into the text as they are, so they must be
            ' valid names in this database. Example: modifica_18("T", "A", 1, ..., "ID", 5) builds
            ' "update T set A = @PARAM_1,... where ID = @PARAM_WHERE", with @PARAM_1 = 1 and
            ' @PARAM_WHERE = 5.
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
            comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
            comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
            comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
            comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
            comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
            comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
            comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
            comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
            comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
            ' The key is compared with =, so every row whose key column equals this value is
            ' updated. If no row matches, nothing changes and no error is raised.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

            'assegno alla proprietà del comando la stringa di inserimento.
            comando.CommandText = stringa_inserimento

            ' Parameters are matched by name when the statement runs, so adding them before the
            ' text is assigned does not matter. The number of rows changed is returned by this
            ' call and discarded.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    '''  MODIFICA il valore di una colonna(campo) con uguaglianza specificata in una riga di una tabella specificata
    ''' </summary>
    ''' <param name="nometabella">Nome della tabella dove vogliamo modificare il campo di un record.</param>
    ''' <param name="nomecolonna1, nomecolonna2, ..., nomecolonnaN">Nomi dei campi(colonne) dove vogliamo modificare.</param>
    ''' <param name="PARAM_1, PARAM_2, ..., PARAM_N">Nomi dei parametri da passare alla query.</param>
    ''' <param name="nomecolonna_where">Nome della colonna nella quale faremo la condizione di uguaglianza.</param>
    ''' <param name="nomeoggetto_uguaglianza">Nome dell'oggetto da confrontare durante la condizione di uguaglianza.</param>    
    Public Sub modifica_19(ByVal nometabella As String, _
                          ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                          ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                          ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                          ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                          ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                          ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                          ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                          ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                          ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                           ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' Same Try as in modifica_18. Any failure is caught here and rethrown, so the caller learns
        ' that the update did not happen.
        Try
            Dim stringa_select As String = "select * from " & nometabella & ""

            ' A new command per call keeps the parameters of an earlier call out of this one.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(stringa_select, connessione)

            'dichiaro stringa dove conterrà l'istruzione di inserimento.
            Dim stringa_inserimento As String

            'costruisco la stringa di inserimento.
            stringa_inserimento = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & _
            nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & _
            nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & _
             nomecolonna19 & " = @PARAM_19 where " & nomecolonna_where & " = @PARAM_WHERE"

            ' Column n pairs with @PARAM_n, so the nineteenth column reads @PARAM_19. Table and
            ' column names are joined into the text unchanged and must be valid names. Only the
            ' values are sent as parameters.
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
            comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
            comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
            comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
            comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
            comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
            comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
            comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
            comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
            comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
            comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
            ' Every row whose key column equals this value is updated. With no match, nothing
            ' changes and no error is raised.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

            'assegno alla proprietà del comando la stringa di inserimento.
            comando.CommandText = stringa_inserimento

            ' Parameters bind by name at execution, so their order relative to the text does not
            ' matter. The count of changed rows is discarded.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try

    End Sub

    ''' <summary>
    '''  MODIFICA il valore di una colonna(campo) con uguaglianza specificata in una riga di una tabella specificata
    ''' </summary>
    ''' <param name="nometabella">Nome della tabella dove vogliamo modificare il campo di un record.</param>
    ''' <param name="nomecolonna1, nomecolonna2, ..., nomecolonnaN">Nomi dei campi(colonne) dove vogliamo modificare.</param>
    ''' <param name="PARAM_1, PARAM_2, ..., PARAM_N">Nomi dei parametri da passare alla query.</param>
    ''' <param name="nomecolonna_where">Nome della colonna nella quale faremo la condizione di uguaglianza.</param>
    ''' <param name="nomeoggetto_uguaglianza">Nome dell'oggetto da confrontare durante la condizione di uguaglianza.</param>    
    Public Sub modifica_20(ByVal nometabella As String, _
                         ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                         ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                         ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                         ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                         ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                         ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                         ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                         ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                         ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                          ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                          ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' Unlike modifica_18 and modifica_19, there is no Try here. A bad name, a closed
        ' connection or a rejected value raises an exception that reaches the caller.
        Dim stringa_select As String = "select * from " & nometabella & ""

        ' A new command per call starts with no parameters, so none are left over from a previous
        ' call.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(stringa_select, connessione)

        'dichiaro stringa dove conterrà l'istruzione di inserimento.
        Dim stringa_inserimento As String

        'costruisco la stringa di inserimento.
        stringa_inserimento = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & _
        nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & _
        nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & _
         nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Column n pairs with @PARAM_n, up to @PARAM_20. Table and column names go into the text
        ' unchanged and must be valid names. Only the values are sent as parameters.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
        comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
        comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
        comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)
        ' Every row whose key column equals this value is updated. With no match, nothing changes
        ' and no error is raised.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        'assegno alla proprietà del comando la stringa di inserimento.
        comando.CommandText = stringa_inserimento

        ' Any failure here propagates to the caller. The count of changed rows is discarded.
        comando.ExecuteNonQuery()


    End Sub

    ''' <summary>
    '''  MODIFICA il valore di una colonna(campo) con uguaglianza specificata in una riga di una tabella specificata
    ''' </summary>
    ''' <param name="nometabella">Nome della tabella dove vogliamo modificare il campo di un record.</param>
    ''' <param name="nomecolonna1, nomecolonna2, ..., nomecolonnaN">Nomi dei campi(colonne) dove vogliamo modificare.</param>
    ''' <param name="PARAM_1, PARAM_2, ..., PARAM_N">Nomi dei parametri da passare alla query.</param>
    ''' <param name="nomecolonna_where">Nome della colonna nella quale faremo la condizione di uguaglianza.</param>
    ''' <param name="nomeoggetto_uguaglianza">Nome dell'oggetto da confrontare durante la condizione di uguaglianza.</param>    
    Public Sub modifica_21(ByVal nometabella As String, _
                         ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                         ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                         ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                         ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                         ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                         ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                         ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                         ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                         ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                          ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                          ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, _
                           ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' No Try here, as in modifica_20. A failure while building or running the update reaches
        ' the caller.
        Dim stringa_select As String = "select * from " & nometabella & ""

        ' A new command per call starts with no parameters, so none are left over from a previous
        ' call.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(stringa_select, connessione)

        'dichiaro stringa dove conterrà l'istruzione di inserimento.
        Dim stringa_inserimento As String

        'costruisco la stringa di inserimento.
        stringa_inserimento = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & _
        nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & _
        nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & _
         nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Column n pairs with @PARAM_n, up to @PARAM_21. Table and column names go into the text
        ' unchanged and must be valid names. Only the values are sent as parameters.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
        comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
        comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
        comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)
        comando.Parameters.AddWithValue("@PARAM_21", PARAM_21)
        ' Every row whose key column equals this value is updated. With no match, nothing changes
        ' and no error is raised.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        'assegno alla proprietà del comando la stringa di inserimento.
        comando.CommandText = stringa_inserimento

        ' Any failure here propagates to the caller. The count of changed rows is discarded.
        comando.ExecuteNonQuery()


    End Sub

    ''' <summary>
    '''  MODIFICA il valore di una colonna(campo) con uguaglianza specificata in una riga di una tabella specificata
    ''' </summary>
    ''' <param name="nometabella">Nome della tabella dove vogliamo modificare il campo di un record.</param>
    ''' <param name="nomecolonna1, nomecolonna2, ..., nomecolonnaN">Nomi dei campi(colonne) dove vogliamo modificare.</param>
    ''' <param name="PARAM_1, PARAM_2, ..., PARAM_N">Nomi dei parametri da passare alla query.</param>
    ''' <param name="nomecolonna_where">Nome della colonna nella quale faremo la condizione di uguaglianza.</param>
    ''' <param name="nomeoggetto_uguaglianza">Nome dell'oggetto da confrontare durante la condizione di uguaglianza.</param>    
    Public Sub modifica_22(ByVal nometabella As String, _
                         ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                         ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                         ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                         ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                         ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                         ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                         ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                         ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                         ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                          ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                          ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
                           ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' No Try here, as in modifica_20 and modifica_21. A failure while building or running the
        ' update reaches the caller.
        Dim stringa_select As String = "select * from " & nometabella & ""

        ' A new command per call starts with no parameters, so none are left over from a previous
        ' call.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(stringa_select, connessione)

        'dichiaro stringa dove conterrà l'istruzione di inserimento.
        Dim stringa_inserimento As String

        'costruisco la stringa di inserimento.
        stringa_inserimento = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & _
        nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & _
        nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & _
         nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Column n pairs with @PARAM_n, up to @PARAM_22. Table and column names go into the text
        ' unchanged and must be valid names. Only the values are sent as parameters.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
        comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
        comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
        comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)
        comando.Parameters.AddWithValue("@PARAM_21", PARAM_21)
        comando.Parameters.AddWithValue("@PARAM_22", PARAM_22)
        ' Every row whose key column equals this value is updated. With no match, nothing changes
        ' and no error is raised.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        'assegno alla proprietà del comando la stringa di inserimento.
        comando.CommandText = stringa_inserimento

        ' Any failure here propagates to the caller. The count of changed rows is discarded.
        comando.ExecuteNonQuery()


    End Sub

End Class
