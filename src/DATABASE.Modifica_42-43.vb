' Builds and runs one SQL Server Compact UPDATE that sets 42 or 43 columns on the rows whose key
' column equals a given value. Both methods follow the same path: they dispose the class's shared
' comando and create a new command on connessione. They then build the UPDATE text by joining the
' column names with numbered @PARAM placeholders, bind each value to its placeholder, and execute.
' Table and column names become part of the SQL text, while each value is passed as a parameter.
' The new command stays in comando after the call until the next call disposes and replaces it,
' and any failure is shown in a message box and rethrown.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE
    Public Sub modifica_42(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, _
   ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
               ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, _
                 ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                          ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, _
                            ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                             ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, _
                               ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                               ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, _
                               ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                               ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, _
                               ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                               ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, _
                               ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                               ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, _
                               ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                               ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, _
                               ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                               ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, _
                               ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                               ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, _
                               ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
                               ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, _
                               ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, _
                               ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, _
                               ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, _
                               ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, _
                               ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, _
                               ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, _
                               ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, _
                               ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, _
                               ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, _
                               ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, _
                               ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, _
                               ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, _
                               ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, _
                               ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, _
                               ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, _
                               ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, _
                               ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, _
                               ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, _
                               ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, _
               ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Every step from creating the command to executing it sits in one Try, so an error at any
        ' step reaches the Catch below, including an SQL error raised by ExecuteNonQuery.
        Try
            Dim s As String
            ' This select text is only the command's first CommandText. It is replaced by the
            ' UPDATE text just before execution, so only the UPDATE runs.
            s = "select * from " & nometabella & ""
            ' The command left in the shared comando by an earlier call is released before the
            ' field is reassigned. The new command also starts with an empty Parameters
            ' collection, so no @PARAM values from an earlier call can clash with the names added
            ' below.
            If comando IsNot Nothing Then comando.Dispose()
            ' The command is bound to connessione, which must already be open when ExecuteNonQuery
            ' runs. This method neither opens nor closes it.
            comando = New SqlCeCommand(s, connessione)

            Dim query As String
            ' Each SET fragment ends in a comma with no space, and only the last one ends in "
            ' where ". For example, with table T, columns A, B … Z and key ID, the result is
            ' "update T set A = @PARAM_1,B = @PARAM_2,…,Z = @PARAM_42 where ID = @PARAM_WHERE".
            query = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1,"
            ' Column names are inserted exactly as given. A name with spaces or a reserved word
            ' must therefore arrive already bracketed, such as [Order Date], or the statement will
            ' not parse.
            query += nomecolonna2 & " = @PARAM_2,"
            query += nomecolonna3 & " = @PARAM_3,"
            query += nomecolonna4 & " = @PARAM_4,"
            query += nomecolonna5 & " = @PARAM_5,"
            query += nomecolonna6 & " = @PARAM_6,"
            query += nomecolonna7 & " = @PARAM_7,"
            query += nomecolonna8 & " = @PARAM_8,"
            query += nomecolonna9 & " = @PARAM_9,"
            query += nomecolonna10 & " = @PARAM_10,"
            query += nomecolonna11 & " = @PARAM_11,"
            query += nomecolonna12 & " = @PARAM_12,"
            query += nomecolonna13 & " = @PARAM_13,"
            query += nomecolonna14 & " = @PARAM_14,"
            query += nomecolonna15 & " = @PARAM_15,"
            query += nomecolonna16 & " = @PARAM_16,"
            query += nomecolonna17 & " = @PARAM_17,"
            query += nomecolonna18 & " = @PARAM_18,"
            query += nomecolonna19 & " = @PARAM_19,"
            query += nomecolonna20 & " = @PARAM_20,"
            query += nomecolonna21 & " = @PARAM_21,"
            query += nomecolonna22 & " = @PARAM_22,"
            query += nomecolonna23 & " = @PARAM_23,"
            query += nomecolonna24 & " = @PARAM_24,"
            query += nomecolonna25 & " = @PARAM_25,"
            query += nomecolonna26 & " = @PARAM_26,"
            query += nomecolonna27 & " = @PARAM_27,"
            query += nomecolonna28 & " = @PARAM_28,"
            query += nomecolonna29 & " = @PARAM_29,"
            query += nomecolonna30 & " = @PARAM_30,"
            query += nomecolonna31 & " = @PARAM_31,"
            query += nomecolonna32 & " = @PARAM_32,"
            query += nomecolonna33 & " = @PARAM_33,"
            query += nomecolonna34 & " = @PARAM_34,"
            query += nomecolonna35 & " = @PARAM_35,"
            query += nomecolonna36 & " = @PARAM_36,"
            query += nomecolonna37 & " = @PARAM_37,"
            query += nomecolonna38 & " = @PARAM_38,"
            query += nomecolonna39 & " = @PARAM_39,"
            query += nomecolonna40 & " = @PARAM_40,"
            query += nomecolonna41 & " = @PARAM_41,"
            ' The 42nd fragment has no trailing comma because WHERE follows it directly. To add a
            ' column, the " where " ending moves to the new last fragment, as modifica_43 shows.
            query += nomecolonna42 & " = @PARAM_42 where "

            ' Only one equality test is written, so every row whose nomecolonna_where equals the
            ' value is updated. If no row matches, the statement still succeeds and changes
            ' nothing.
            query += nomecolonna_where & " = @PARAM_WHERE"

            ' Values are matched to placeholders by name, so each string here must spell its
            ' placeholder exactly. AddWithValue infers the parameter type from the value's .NET
            ' type. Pass DBNull.Value to store NULL in a column.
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
            comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)
            ' @PARAM_42 is the last SET value, and its placeholder is the one followed by " where
            ' " in the query text.
            comando.Parameters.AddWithValue("@PARAM_42", PARAM_42)
            ' The where value is bound like the SET values, so it is compared as a typed value
            ' rather than as text placed in the SQL.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

            ' Changing CommandText keeps the parameters already added, because they belong to the
            ' command and not to its text.
            comando.CommandText = query
            ' The affected-row count that ExecuteNonQuery returns is discarded, so callers cannot
            ' tell from this method how many rows changed.
            comando.ExecuteNonQuery()

        Catch ex As Exception
            ' Every failure is shown here and then passed on to the caller. ex.ToString shows the
            ' full exception text and stack trace to the user.
            MsgBox(ex.ToString)
            ' Throw with no operand rethrows the same exception with its original stack trace. The
            ' modal message box blocks until it is closed, and only then does the caller receive
            ' the exception.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same as modifica_42 with a 43rd column and value pair. The same rules apply: names go into
    ''' the SQL text, values are parameters, every matching row is updated, and errors are shown and
    ''' then passed on.
    ''' </summary>
    Public Sub modifica_43(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, _
   ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
               ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, _
                 ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                          ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, _
                            ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                             ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, _
                               ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                               ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, _
                               ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                               ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, _
                               ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                               ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, _
                               ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                               ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, _
                               ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                               ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, _
                               ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                               ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, _
                               ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                               ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, _
                               ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
                               ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, _
                               ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, _
                               ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, _
                               ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, _
                               ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, _
                               ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, _
                               ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, _
                               ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, _
                               ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, _
                               ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, _
                               ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, _
                               ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, _
                               ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, _
                               ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, _
                               ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, _
                               ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, _
                               ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, _
                               ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, _
                               ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, _
                               ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, _
                               ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, _
               ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Control follows the same steps as modifica_42. Only the SET list and the parameter list
        ' are one entry longer.
        Try
            Dim s As String
            s = "select * from " & nometabella & ""
            ' The shared comando is disposed and replaced as in modifica_42, so a command left by
            ' either method is released here.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(s, connessione)

            Dim query As String
            ' With 43 pairs the text becomes "update T set A = @PARAM_1,…,Q = @PARAM_43 where ID =
            ' @PARAM_WHERE". In total 44 parameters are bound: 43 for SET and one for WHERE.
            query = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1,"
            query += nomecolonna2 & " = @PARAM_2,"
            query += nomecolonna3 & " = @PARAM_3,"
            query += nomecolonna4 & " = @PARAM_4,"
            query += nomecolonna5 & " = @PARAM_5,"
            query += nomecolonna6 & " = @PARAM_6,"
            query += nomecolonna7 & " = @PARAM_7,"
            query += nomecolonna8 & " = @PARAM_8,"
            query += nomecolonna9 & " = @PARAM_9,"
            query += nomecolonna10 & " = @PARAM_10,"
            query += nomecolonna11 & " = @PARAM_11,"
            query += nomecolonna12 & " = @PARAM_12,"
            query += nomecolonna13 & " = @PARAM_13,"
            query += nomecolonna14 & " = @PARAM_14,"
            query += nomecolonna15 & " = @PARAM_15,"
            query += nomecolonna16 & " = @PARAM_16,"
            query += nomecolonna17 & " = @PARAM_17,"
            query += nomecolonna18 & " = @PARAM_18,"
            query += nomecolonna19 & " = @PARAM_19,"
            query += nomecolonna20 & " = @PARAM_20,"
            query += nomecolonna21 & " = @PARAM_21,"
            query += nomecolonna22 & " = @PARAM_22,"
            query += nomecolonna23 & " = @PARAM_23,"
            query += nomecolonna24 & " = @PARAM_24,"
            query += nomecolonna25 & " = @PARAM_25,"
            query += nomecolonna26 & " = @PARAM_26,"
            query += nomecolonna27 & " = @PARAM_27,"
            query += nomecolonna28 & " = @PARAM_28,"
            query += nomecolonna29 & " = @PARAM_29,"
            query += nomecolonna30 & " = @PARAM_30,"
            query += nomecolonna31 & " = @PARAM_31,"
            query += nomecolonna32 & " = @PARAM_32,"
            query += nomecolonna33 & " = @PARAM_33,"
            query += nomecolonna34 & " = @PARAM_34,"
            query += nomecolonna35 & " = @PARAM_35,"
            query += nomecolonna36 & " = @PARAM_36,"
            query += nomecolonna37 & " = @PARAM_37,"
            query += nomecolonna38 & " = @PARAM_38,"
            query += nomecolonna39 & " = @PARAM_39,"
            query += nomecolonna40 & " = @PARAM_40,"
            query += nomecolonna41 & " = @PARAM_41,"
            query += nomecolonna42 & " = @PARAM_42,"
            ' Here the 43rd fragment carries " where ", and the 42nd ends in a comma instead,
            ' which is how the list grows by one column.
            query += nomecolonna43 & " = @PARAM_43 where "

            ' The filter matches modifica_42: a single equality on nomecolonna_where, so every
            ' matching row is updated and zero matches is not an error.
            query += nomecolonna_where & " = @PARAM_WHERE"

            ' As before, the order of these calls follows the placeholders, but values are matched
            ' to placeholders by name.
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
            comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)
            comando.Parameters.AddWithValue("@PARAM_42", PARAM_42)
            ' @PARAM_43 supplies the value for the extra SET column, and its name matches the
            ' placeholder written in the final fragment.
            comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
            ' The where value is again bound as a parameter, so nomeoggetto_uguaglianza is never
            ' placed into the SQL text.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

            ' The parameters added above stay with the command when its text changes from the
            ' select to the UPDATE.
            comando.CommandText = query
            ' The affected-row count is discarded here too, and connessione must be open at this
            ' point.
            comando.ExecuteNonQuery()

        Catch ex As Exception
            ' As in modifica_42, the failure is shown to the user and then passed on to the caller.
            MsgBox(ex.ToString)
            ' As in modifica_42, the bare Throw keeps the original exception and stack trace for
            ' the caller.
            Throw
        End Try
    End Sub
End Class
