' Updates rows of a SQL Server Compact table by writing a fixed number of column values in one
' statement, choosing the rows by a single column that must equal a given value. Both methods
' follow one flow and differ only in how many columns they set: modifica_47 sets 47 and
' modifica_48 sets 48, with each column name followed by its value in the argument list. Each call
' replaces the class-level comando with a new SqlCeCommand on connessione. It then binds one named
' parameter per value plus @PARAM_WHERE, builds the UPDATE text and executes it. Errors are shown
' in a message box and then passed on to the caller.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    ''' Callers must supply exactly 47 column/value pairs and cannot skip a column, so a column
    ''' meant to keep its value must be passed its current value again. Table and column names are
    ''' joined into the SQL text as given, so each must be a valid identifier for that table. Every
    ''' value, including the match value, is sent as a parameter.
    ''' </summary>
    Public Sub modifica_47(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Everything from disposing the old command through execution is inside the Try, so a
        ' failure at any step, even while building the command, reaches the Catch.
        Try

            Dim Clw As String = "select * from " & nometabella & ""
            ' comando is not declared in this method, so it outlives each call; the command left
            ' by an earlier call is disposed before the field is overwritten, and without this
            ' every call would leave one undisposed command behind.
            If comando IsNot Nothing Then comando.Dispose()
            ' A new command starts with an empty Parameters collection, so the @PARAM names added
            ' below cannot collide with ones bound on an earlier call.
            comando = New SqlCeCommand(Clw, connessione)
            ' Each name is followed by " = @PARAM_n," and the last one has no comma before the
            ' WHERE. For example, with table T, columns A through AU and key column Id, the text
            ' reads "update T set A = @PARAM_1,B = @PARAM_2,...,AU = @PARAM_47 where Id =
            ' @PARAM_WHERE". Rows whose key differs from the value are left alone, and a key
            ' shared by several rows updates all of them.
            Dim q As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47 where " & nomecolonna_where & " = @PARAM_WHERE"
            ' Values are bound by name, and AddWithValue takes each parameter's type from the
            ' runtime type of the object passed. A value the target column cannot accept makes the
            ' update fail and ends in the Catch below.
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
            comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
            comando.Parameters.AddWithValue("@PARAM_44", PARAM_44)
            comando.Parameters.AddWithValue("@PARAM_45", PARAM_45)
            comando.Parameters.AddWithValue("@PARAM_46", PARAM_46)
            comando.Parameters.AddWithValue("@PARAM_47", PARAM_47)
            ' The match value is bound here, while its column name comes from nomecolonna_where
            ' and goes into the WHERE text, not the SET list. The key column therefore keeps its
            ' value unless it is also among the 47 names.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' The UPDATE text is set only after all 48 parameters (47 values plus the key) are
            ' bound; binding is by name, so this order does not change the result.
            comando.CommandText = q
            ' The affected-row count returned here is not kept, so a key that matches no row ends
            ' silently, with nothing changed and no error.
            comando.ExecuteNonQuery()
        Catch excp As Exception
            ' Every error ends here, including type conversions and unknown column names. The box
            ' shows excp.ToString with the type, message and stack trace, and it blocks until
            ' closed. The error is then rethrown, so the caller can tell success from failure.
            MsgBox(excp.ToString)
            ' Throw with no operand passes on the same exception object with its original stack
            ' trace intact.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as modifica_47 with one more pair: exactly 48 column/value pairs, then the key
    ''' column and its value. Callers choose between the two methods by how many columns they set.
    ''' </summary>
    Public Sub modifica_48(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim Clw As String = "select * from " & nometabella & ""
            ' Disposes the earlier command in the same way as modifica_47, so the field never
            ' holds more than the one command built by the latest call.
            If comando IsNot Nothing Then comando.Dispose()
            ' The fresh command has no parameters yet, which keeps the 49 names bound below unique
            ' within it.
            comando = New SqlCeCommand(Clw, connessione)
            ' Same shape as the modifica_47 text, with the 48th column as the last SET item. With
            ' T, columns A through AV and Id, it ends "...,AU = @PARAM_47,AV = @PARAM_48 where Id
            ' = @PARAM_WHERE", so there are 49 placeholders in all.
            Dim q As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47," & nomecolonna48 & " = @PARAM_48 where " & nomecolonna_where & " = @PARAM_WHERE"
            ' Bindings match the SET list one to one: @PARAM_n carries the value for nomecolonna
            ' n, so swapping arguments in a call writes values into the wrong columns without any
            ' error as long as the types fit.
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
            comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
            comando.Parameters.AddWithValue("@PARAM_44", PARAM_44)
            comando.Parameters.AddWithValue("@PARAM_45", PARAM_45)
            comando.Parameters.AddWithValue("@PARAM_46", PARAM_46)
            comando.Parameters.AddWithValue("@PARAM_47", PARAM_47)
            ' @PARAM_48 is the only binding not present in modifica_47; without it the text would
            ' name a placeholder that has no value.
            comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
            ' The key value again goes only into the WHERE comparison; an empty or mismatched key
            ' simply selects no rows.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' As in modifica_47, the text is set once all bindings exist, and the name-based
            ' binding makes the order harmless.
            comando.CommandText = q
            ' The returned row count is dropped, so zero matching rows is not treated as an error
            ' and the caller cannot tell it from a successful update.
            comando.ExecuteNonQuery()
        Catch excp As Exception
            MsgBox(excp.ToString)
            ' The caller receives the original exception once the box is closed, so a failed
            ' update both shows the user the details and still stops the calling code.
            Throw
        End Try
    End Sub
End Class
