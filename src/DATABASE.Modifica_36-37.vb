' Updates rows of a SQL Server Compact table, setting either 36 or 37 named columns in one UPDATE
' statement whose rows are chosen by an equality test on a single key column. Both methods take
' the same path: they dispose the class's previous comando, build a new SqlCeCommand on the shared
' connessione, splice the table and column names into the statement text, bind each value as a
' named parameter, and run the statement. Column names and the key column travel as text, while
' every value, including the key value, travels as a parameter. The connection must already be
' open, because neither method opens or closes it.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE


   Public Sub modifica_36(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Any exception, such as an unknown column, a value the column type rejects, or a bad
        ' name, is passed on to the caller. Because the update is a single
        ' statement, a failure leaves the matched rows as they were.
        Try
            ' The command is first created with this select text so that it is bound to
            ' connessione. The text is replaced by the update before anything runs, so the select
            ' is never executed.
            Dim istruzionesql As String = "select * from " + nometabella + ""
            ' Disposing the old command before replacing the field keeps one live command per
            ' instance. Building a fresh command also means its Parameters collection starts
            ' empty, so the previous call's parameters are not carried into this one.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(istruzionesql, connessione)

            ' Names are pasted in verbatim, so a name containing a space or matching a reserved
            ' word must reach this method already bracketed, and only the values go through
            ' parameters. Each placeholder number matches its column's position, 1 to 36, and
            ' @PARAM_WHERE is the one placeholder outside the set list.
            Dim istruzione As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23," + nomecolonna24 + " = @PARAM_24," + nomecolonna25 + " = @PARAM_25," + nomecolonna26 + " = @PARAM_26," + nomecolonna27 + " = @PARAM_27," + nomecolonna28 + " = @PARAM_28," + nomecolonna29 + " = @PARAM_29," + nomecolonna30 + " = @PARAM_30," + nomecolonna31 + " = @PARAM_31," + nomecolonna32 + " = @PARAM_32," + nomecolonna33 + " = @PARAM_33," + nomecolonna34 + " = @PARAM_34," + nomecolonna35 + " = @PARAM_35," + nomecolonna36 + " = @PARAM_36 where " + nomecolonna_where + " = @PARAM_WHERE"

            ' AddWithValue takes each parameter's type from the runtime type of its value, so an
            ' Integer 5 binds as an integer and a String "5" binds as text. The column type then
            ' decides whether the engine accepts or converts the value.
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
            comando.Parameters.AddWithValue("@PARAM_36", PARAM_36)
            ' The key value is bound under its own name, so it is matched to the placeholder after
            ' where and not to any set column. If the key column also appears among the set
            ' columns, rows are found by the old key value and given the new one.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' Swapping in the update text only after all parameters are added works because the
            ' text is not parsed until execution.
            comando.CommandText = istruzione
            ' Runs on connessione as it stands. If the connection is closed the call throws, and
            ' the exception follows the path described above.
            comando.ExecuteNonQuery()

        Catch ex As Exception
            ' A bare Throw rethrows the same exception with its original stack trace, so the Try
            ' block adds no handling. After a failure, comando keeps the failed command until the
            ' next call disposes it.
            Throw

        End Try
     End Sub
      Public Sub modifica_37(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            Dim istruzionesql As String = "select * from " + nometabella + ""
            ' Any other code in the class that still holds the previous comando is left with a
            ' disposed command after this line.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(istruzionesql, connessione)

            ' Same shape as the 36-column text, ending "... = @PARAM_37 where K = @PARAM_WHERE".
            ' Adding a column here needs a matching placeholder and a matching AddWithValue call
            ' below, or the statement fails and the failure reaches the caller.
            Dim istruzione As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11," + nomecolonna12 + " = @PARAM_12," + nomecolonna13 + " = @PARAM_13," + nomecolonna14 + " = @PARAM_14," + nomecolonna15 + " = @PARAM_15," + nomecolonna16 + " = @PARAM_16," + nomecolonna17 + " = @PARAM_17," + nomecolonna18 + " = @PARAM_18," + nomecolonna19 + " = @PARAM_19," + nomecolonna20 + " = @PARAM_20," + nomecolonna21 + " = @PARAM_21," + nomecolonna22 + " = @PARAM_22," + nomecolonna23 + " = @PARAM_23," + nomecolonna24 + " = @PARAM_24," + nomecolonna25 + " = @PARAM_25," + nomecolonna26 + " = @PARAM_26," + nomecolonna27 + " = @PARAM_27," + nomecolonna28 + " = @PARAM_28," + nomecolonna29 + " = @PARAM_29," + nomecolonna30 + " = @PARAM_30," + nomecolonna31 + " = @PARAM_31," + nomecolonna32 + " = @PARAM_32," + nomecolonna33 + " = @PARAM_33," + nomecolonna34 + " = @PARAM_34," + nomecolonna35 + " = @PARAM_35," + nomecolonna36 + " = @PARAM_36," + nomecolonna37 + " = @PARAM_37 where " + nomecolonna_where + " = @PARAM_WHERE"

            ' Thirty-seven value parameters plus the key make 38 entries in Parameters, and the
            ' key is again added last.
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
            comando.Parameters.AddWithValue("@PARAM_36", PARAM_36)
            ' This is the only binding not present in modifica_36, and its value lands in
            ' nomecolonna37.
            comando.Parameters.AddWithValue("@PARAM_37", PARAM_37)
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.CommandText = istruzione
            ' The affected row count returned here is discarded, so zero matches and many matches
            ' look the same to the caller.
            comando.ExecuteNonQuery()

        Catch ex As Exception
            ' Same bare rethrow as in modifica_36, so the engine's error reaches the caller as
            ' raised.
            Throw

        End Try

    End Sub

End Class
