' Updates the rows of a table whose key column equals a given value. Each method sets 32, 34 or 35
' named columns in one statement and binds every value as a parameter. All three follow the same
' steps: dispose the class-level comando, build a new one on connessione, compose the update text
' from the table and column names, add one parameter per value plus @PARAM_WHERE, then switch the
' command text to the update and execute it. They share comando and connessione with the rest of
' the partial class. A call therefore replaces whatever command was held there, and connessione
' must be open before any of them runs.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE

#Region "UPDATE"

    ''' <summary>
    ''' Funzione per la modifica di un record in una tabella a 32 campi
    ''' </summary>
    Public Sub modifica_32(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        'modifica un record dalla tabella specificata
        '32 parametri possibili da mettere (uno per campo)

        Dim query As String = "select * from " & nometabella & ""

        ' The previous command in the shared comando field is released first, whichever method of
        ' the class created it. The new command starts with an empty Parameters collection, so the
        ' @PARAM names added below cannot clash with names left over from an earlier call.
        If comando IsNot Nothing Then comando.Dispose()
        ' The command is created with the select text only to tie it to connessione. That text is
        ' overwritten by the update before execution, so the select is never run.
        comando = New SqlCeCommand(query, connessione)

        ' Each nomecolonnaN is paired with @PARAM_N by position, and the pairs are separated by
        ' commas. For example, table "Articoli" with first column "Codice" and key column "Id"
        ' gives text starting "update Articoli set Codice = @PARAM_1," and ending "= @PARAM_32
        ' where Id = @PARAM_WHERE". Names are inserted exactly as given, so they must already be
        ' valid identifiers of that table.
        Dim update As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Each name added here must match its placeholder in update character for character.
        ' AddWithValue infers the parameter's database type from the runtime type of the value
        ' passed in PARAM_N.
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
        comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)
        comando.Parameters.AddWithValue("@PARAM_24", PARAM_24)
        comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)
        comando.Parameters.AddWithValue("@PARAM_26", PARAM_26)
        comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)
        comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)
        comando.Parameters.AddWithValue("@PARAM_29", PARAM_29)
        comando.Parameters.AddWithValue("@PARAM_30", PARAM_30)
        comando.Parameters.AddWithValue("@PARAM_31", PARAM_31)
        comando.Parameters.AddWithValue("@PARAM_32", PARAM_32)
        ' The key value gets its own parameter, so it is compared as a value rather than written
        ' into the text. Every row whose key column equals it is updated, not just the first one
        ' found.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        ' Changing CommandText leaves the parameters already added in place. Adding them before
        ' this line therefore works the same as adding them after it.
        comando.CommandText = update

        ' The affected-row count returned here is discarded. A key that matches no row changes
        ' nothing and raises no error. A failing statement throws to the caller, and the command
        ' with its parameters stays in comando until the next call disposes it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Funzione per la modifica di un record in una tabella a 34 campi
    ''' </summary>
    Public Sub modifica_34(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        'modifica un record dalla tabella specificata
        '34 parametri possibili da mettere (uno per campo)

        Dim query As String = "select * from " & nometabella & ""

        ' The same release-and-replace as in modifica_32 happens here. Any reference to the old
        ' comando kept elsewhere would point to a disposed command after this line.
        If comando IsNot Nothing Then comando.Dispose()
        ' Only the connection of this new command matters at this point, because its select text
        ' is replaced when update is assigned further down.
        comando = New SqlCeCommand(query, connessione)

        ' With 34 pairs, the set list holds 34 assignments joined by 33 commas. The where clause
        ' follows the last pair with no comma, as in "nomecolonna34 = @PARAM_34 where Id =
        ' @PARAM_WHERE". Adding a column means adding a name argument, a value argument, a
        ' placeholder here and an AddWithValue line, all kept in step.
        Dim update As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' The 34 values are added in the same order as the placeholders. Binding is by name, so
        ' this order does not decide which column receives which value.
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
        comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)
        comando.Parameters.AddWithValue("@PARAM_24", PARAM_24)
        comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)
        comando.Parameters.AddWithValue("@PARAM_26", PARAM_26)
        comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)
        comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)
        comando.Parameters.AddWithValue("@PARAM_29", PARAM_29)
        comando.Parameters.AddWithValue("@PARAM_30", PARAM_30)
        comando.Parameters.AddWithValue("@PARAM_31", PARAM_31)
        comando.Parameters.AddWithValue("@PARAM_32", PARAM_32)
        comando.Parameters.AddWithValue("@PARAM_33", PARAM_33)
        comando.Parameters.AddWithValue("@PARAM_34", PARAM_34)
        ' @PARAM_WHERE is the 35th parameter of this command. Its name differs from every
        ' @PARAM_N, so the key value cannot be bound to one of the set columns.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        ' From here the command holds the update text together with its 35 parameters, and the
        ' select text is gone.
        comando.CommandText = update

        ' As in modifica_32, the returned row count is ignored. Zero matching rows passes
        ' silently, and an error leaves the failed command in comando.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Funzione per la modifica di un record in una tabella a 35 campi
    ''' </summary>
    Public Sub modifica_35(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        'modifica un record dalla tabella specificata
        '35 parametri possibili da mettere (uno per campo)

        Dim query As String = "select * from " & nometabella & ""

        ' The earlier command is disposed before the field is reassigned, so only one command
        ' object is held in comando at a time.
        If comando IsNot Nothing Then comando.Dispose()
        ' This command is bound to the shared connessione. Its select text exists only until
        ' CommandText is replaced below.
        comando = New SqlCeCommand(query, connessione)

        ' Thirty-five pairs make 35 assignments. For example, columns A1 to A35 with key Id give
        ' "update T set A1 = @PARAM_1,A2 = @PARAM_2," through "A35 = @PARAM_35 where Id =
        ' @PARAM_WHERE". The table name appears once, after "update".
        Dim update As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' One parameter is added per placeholder, 35 in all plus the key. A placeholder left
        ' without a parameter of the same name would make execution fail.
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
        comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)
        comando.Parameters.AddWithValue("@PARAM_24", PARAM_24)
        comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)
        comando.Parameters.AddWithValue("@PARAM_26", PARAM_26)
        comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)
        comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)
        comando.Parameters.AddWithValue("@PARAM_29", PARAM_29)
        comando.Parameters.AddWithValue("@PARAM_30", PARAM_30)
        comando.Parameters.AddWithValue("@PARAM_31", PARAM_31)
        comando.Parameters.AddWithValue("@PARAM_32", PARAM_32)
        comando.Parameters.AddWithValue("@PARAM_33", PARAM_33)
        comando.Parameters.AddWithValue("@PARAM_34", PARAM_34)
        comando.Parameters.AddWithValue("@PARAM_35", PARAM_35)
        ' The key parameter is added last, but the order is irrelevant because the statement
        ' refers to it by name.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        ' Setting the text after the parameters have been added keeps them bound to the new
        ' statement.
        comando.CommandText = update

        ' The statement runs on connessione as it stands at this moment. Any failure, such as an
        ' unknown column name, propagates to the caller, and no changes are reported back beyond
        ' the exception.
        comando.ExecuteNonQuery()
    End Sub

#End Region

End Class
