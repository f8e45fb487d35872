Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    ''' Sets 23 columns on every row whose key column equals the given value. If no row matches, the
    ''' table is left as it was and no error is raised. The count of changed rows returned by
    ''' ExecuteNonQuery is not kept. Exceptions from building or running the update reach the
    ''' caller.
    ''' </summary>
    Sub modifica_23(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        ' The command is created with this select text only so that it has a starting CommandText.
        ' The update text replaces it before ExecuteNonQuery, so the select is not what reaches
        ' the database.
        Dim QueryInserimento As String = "select * from " + nometabella + ""
        ' Each call builds a new command, which starts with an empty Parameters collection.
        ' Reusing the previous one would add @PARAM_1 and the others a second time.
        If comando IsNot Nothing Then comando.Dispose()
        ' comando and connessione are fields of the class, and all four methods here share them.
        ' The command built now stays in comando after the method returns, with its parameters
        ' still attached, until the next call disposes it. connessione must already be open when
        ' ExecuteNonQuery runs, because nothing in these methods opens it.
        comando = New SqlCeCommand(QueryInserimento, connessione)

        ' Table and column names are placed into the SQL text exactly as passed, so each must be
        ' an existing identifier of that table. Only the values travel as parameters. With table
        ' T, columns A and B, and key K, the text reads "update T set A = @PARAM_1,B =
        ' @PARAM_2,... where K = @PARAM_WHERE".
        Dim commandoextra As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23 where " + nomecolonna_where + " = @PARAM_WHERE"
        ' Each name added here must match its placeholder in commandoextra character for
        ' character. The parameter's SQL type is inferred from the runtime type of the value, so
        ' every value must be convertible to its column's type.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' Each argument pair belongs together: nomecolonnaN is written into the text beside
        ' @PARAM_N, and PARAM_N is added under that name here. If two values are passed in each
        ' other's places, each is written into the other's column, or the update fails if the
        ' types do not fit.
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        ' To write NULL into one of the set columns, pass DBNull.Value as its value. Unlike the
        ' key, a DBNull set value does take effect and clears that column on every matching row.
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        ' Placeholders are matched by their exact name, and names from @PARAM_10 onward have two
        ' digits. @PARAM_1 and @PARAM_10 are separate parameters even though one name begins with
        ' the other.
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        ' A set column may also be the key column. The where clause tests the stored key before
        ' the change, so with key K, setting K to 5 where K = 3 moves every matching row from key
        ' 3 to key 5.
        comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
        comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
        comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
        comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)
        comando.Parameters.AddWithValue("@PARAM_21", PARAM_21)
        comando.Parameters.AddWithValue("@PARAM_22", PARAM_22)
        ' With 23 set values plus the key, the collection ends with 24 parameters, one for each
        ' placeholder in the update text.
        comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)
        ' Rows are matched with "=", so a DBNull key matches no row and nothing is changed.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        ' Replacing CommandText after the parameters were added leaves them attached, so they bind
        ' to the update text.
        comando.CommandText = commandoextra
        ' The update runs against the connection as it stands. No transaction is opened here, so
        ' the statement commits on its own.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs the same update as modifica_23, but with 25 columns. Any exception is rethrown from the
    ''' Catch and reaches the caller. This includes a closed connection, an unknown column, or a value
    ''' the column cannot hold.
    ''' </summary>
    Sub modifica_25(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' The Try spans every step from disposing the old command to running the update. Its Catch
        ' only rethrows, so callers see the same exceptions they would get from modifica_23, which
        ' has no Try.
        Try

            Dim QueryInserimento As String = "select * from " + nometabella + ""
            ' This disposes the command that an earlier call left in comando, for example a call
            ' to modifica_23.
            If comando IsNot Nothing Then comando.Dispose()
            ' If a later step fails, comando keeps this call's partly filled command, with the
            ' parameters added so far, until the next call disposes it.
            comando = New SqlCeCommand(QueryInserimento, connessione)

            ' Columns 24 and 25 follow the same pattern as the others. Adding a column here needs
            ' a matching AddWithValue below, or execution fails on a missing parameter.
            Dim commandoextra As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23," + nomecolonna24 + " = @PARAM_24," + nomecolonna25 + " = @PARAM_25 where " + nomecolonna_where + " = @PARAM_WHERE"
            ' In the text above, every pair except the last ends with a comma, and the last pair
            ' is followed directly by the where clause. Column names are not checked here. An
            ' empty nomecolonna1, for instance, produces "set  = @PARAM_1," and the update fails
            ' when executed.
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
            ' Values are bound as given. A String value for a numeric column is passed as text,
            ' and the database must either convert it or reject the update.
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
            ' Once @PARAM_25 is added, the two pairs beyond modifica_23 are bound. With the key,
            ' the collection holds 26 parameters.
            comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)
            ' Rows whose key column holds NULL are never matched by this equality, whatever value
            ' is passed, so such rows cannot be updated through these methods.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.CommandText = commandoextra
            ' Every row whose key equals the value gets the same 25 values. If three rows share
            ' key 7, all three are overwritten alike. A key that is unique in the table limits the
            ' change to one row.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' Throw without an operand rethrows ex with its original stack trace, so the caller
            ' sees where the failure first happened rather than this line.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Runs the same update as modifica_23, but with 27 columns. Exceptions reach the caller, as in
    ''' modifica_23.
    ''' </summary>
    Sub modifica_27(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        ' Names are inserted into the text as passed. A table or column whose name needs quoting
        ' can therefore be given already in brackets, for example "[Order Lines]", and the
        ' brackets reach the SQL unchanged.
        Dim QueryInserimento As String = "select * from " + nometabella + ""
        ' Without this disposal, the previous call's command would be left undisposed once comando
        ' points to the new one.
        If comando IsNot Nothing Then comando.Dispose()
        ' The new command is tied to the connessione object held at this moment, and the update
        ' later runs on that same connection.
        comando = New SqlCeCommand(QueryInserimento, connessione)

        ' The where clause must stay after the last column pair. Each placeholder in this text
        ' needs a matching AddWithValue below.
        Dim commandoextra As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23," + nomecolonna24 + " = @PARAM_24," + nomecolonna25 + " = @PARAM_25," + nomecolonna26 + " = @PARAM_26," + nomecolonna27 + " = @PARAM_27 where " + nomecolonna_where + " = @PARAM_WHERE"
        ' A value the target column cannot hold, such as text longer than the column's declared
        ' size, makes the update fail with an exception from ExecuteNonQuery.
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
        ' Once @PARAM_27 is added, all 27 set values are bound. The key below brings the count to
        ' 28 parameters for the 28 placeholders.
        comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        comando.CommandText = commandoextra
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Runs the same update as modifica_23, but with 28 columns. Exceptions reach the caller, as in
    ''' modifica_23.
    ''' </summary>
    Sub modifica_28(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        Dim QueryInserimento As String = "select * from " + nometabella + ""
        If comando IsNot Nothing Then comando.Dispose()
        ' modifica_28 has no Try. An exception from any step below, such as an unknown column or a
        ' value the column cannot take, goes straight to the caller and leaves this command in
        ' comando.
        comando = New SqlCeCommand(QueryInserimento, connessione)

        ' Column 28 extends the 27-column text by one pair. The key column and its value still
        ' bind to @PARAM_WHERE.
        Dim commandoextra As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23," + nomecolonna24 + " = @PARAM_24," + nomecolonna25 + " = @PARAM_25," + nomecolonna26 + " = @PARAM_26," + nomecolonna27 + " = @PARAM_27," + nomecolonna28 + " = @PARAM_28 where " + nomecolonna_where + " = @PARAM_WHERE"
        ' The arguments are the table name, then column and value for each of the 28 pairs, then
        ' the key column and key value: 59 arguments in all. Shifting one of them moves every
        ' later value out of its pair.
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
        ' Once @PARAM_28 is added, the collection holds 28 set values. With the key it reaches 29,
        ' matching the 29 placeholders in the text.
        comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)
        ' The key value is added last, but binding is by name, so its position in the collection
        ' does not matter.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        comando.CommandText = commandoextra
        ' All 28 assignments belong to one update statement, so they are applied together on each
        ' matching row rather than column by column.
        comando.ExecuteNonQuery()
    End Sub

End Class
