' Each method here runs one SQL UPDATE on a SQL Server Compact database, setting a fixed number of
' columns (forty or forty-one) in every row whose key column equals a given value. The table and
' column names are joined into the SQL text, and every value travels as a named parameter. Both
' methods replace the command kept in the class field comando, bind the values and execute the
' statement through the connection held in connessione. A failure is shown in a message box and
' then rethrown, so callers must still handle it.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    ''' Writes PARAM_1 to PARAM_40 into nomecolonna1 to nomecolonna40 of table nometabella, limited
    ''' to rows where nomecolonna_where equals nomeoggetto_uguaglianza. Every column argument pairs
    ''' with the value argument of the same number, so a caller who shifts one pair by a position
    ''' writes values into the wrong columns without any error, provided the types still convert.
    ''' </summary>
    Public Sub modifica_40(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            ' The command is first built around this select text, but its text is replaced by the
            ' update statement before execution, so only the update reaches the database.
            Dim generatestr As String = "select * from " & nometabella & ""
            ' comando is a class field shared by these methods, so the command left by the
            ' previous call is disposed before a new one takes its place. A new command also
            ' starts with an empty Parameters collection, so placeholder names from an earlier
            ' call cannot clash with these.
            If comando IsNot Nothing Then comando.Dispose()
            ' connessione must be open before ExecuteNonQuery runs; otherwise that call throws and
            ' control goes to the Catch.
            comando = New SqlCeCommand(generatestr, connessione)
            Dim str As String
            ' Names cannot be SQL parameters, so the table and column names are pasted into the
            ' text as given, while the values stay as placeholders. For example, table T, columns
            ' A and B and key column Id give "update T set A = @PARAM_1,B = @PARAM_2,... where Id
            ' = @PARAM_WHERE". An empty column name produces "set  = @PARAM_1", which the engine
            ' rejects when the command executes. Every row that matches the key is updated,
            ' whether that is none, one or many.
            str = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40" & " where " & nomecolonna_where & " = @PARAM_WHERE"
            ' AddWithValue infers each parameter's type from the runtime value it receives, and
            ' the @PARAM_n name ties the value to the placeholder with the same number in the
            ' text.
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
            comando.Parameters.AddWithValue("@PARAM_37", PARAM_37)
            comando.Parameters.AddWithValue("@PARAM_38", PARAM_38)
            comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)
            comando.Parameters.AddWithValue("@PARAM_40", PARAM_40)
            ' The key value gets its own placeholder, so the WHERE comparison uses the same typed
            ' binding as the SET values.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' Assigning CommandText swaps in the update while keeping the parameters already
            ' added, so binding the values before setting the text is fine.
            comando.CommandText = str
            ' The affected-row count that ExecuteNonQuery returns is discarded, so a key that
            ' matches no row ends the method normally with nothing changed.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' Every failure ends here, and after the message the error is passed on to the caller,
            ' so the caller can tell an update that failed from one that changed zero rows. The
            ' message box blocks until the user closes it.
            MsgBox(ex.ToString)
            ' A bare Throw rethrows the same exception with its original stack trace, after the
            ' user has closed the message box.
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Works the same way as modifica_40, with one more pair, nomecolonna41 and PARAM_41, as the
    ''' last assignment before the WHERE clause. The key pair still comes after all the column
    ''' pairs.
    ''' </summary>
    Public Sub modifica_41(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            ' As in modifica_40, this select text is replaced by the update before the command
            ' runs.
            Dim generatestr As String = "select * from " & nometabella & ""
            ' Disposing and replacing the shared comando field gives this call a command with an
            ' empty parameter list.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(generatestr, connessione)
            Dim str As String
            ' Same shape as the text in modifica_40, except that the column-40 assignment now ends
            ' with a comma and nomecolonna41 = @PARAM_41 follows it. With table T, last column Z
            ' and key Id, the text ends "...,Z = @PARAM_41 where Id = @PARAM_WHERE".
            str = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41" & " where " & nomecolonna_where & " = @PARAM_WHERE"
            ' Each value is bound under the name of its numbered placeholder, so PARAM_n is
            ' written into nomecolonnan.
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
            comando.Parameters.AddWithValue("@PARAM_37", PARAM_37)
            comando.Parameters.AddWithValue("@PARAM_38", PARAM_38)
            comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)
            comando.Parameters.AddWithValue("@PARAM_40", PARAM_40)
            ' The forty-first value, bound to the placeholder that only this method's text
            ' contains.
            comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)
            ' The key value is bound last, and its name matches the placeholder in the WHERE
            ' clause.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' The update replaces the select text, and the parameters added above stay attached to
            ' the command.
            comando.CommandText = str
            ' As in modifica_40, the row count is discarded, so an update that matches no row
            ' returns normally.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' As in modifica_40, the error is shown to the user and then passed on to the
            ' caller.
            MsgBox(ex.ToString)
            ' Rethrows the original exception unchanged once the message box has been closed.
            Throw
        End Try
    End Sub
End Class
