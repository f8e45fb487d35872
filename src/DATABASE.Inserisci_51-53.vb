' Inserts one row into a SQL Server Compact table with exactly 51, 52 or 53 values. Each method
' writes an insert statement from a table name and a column list, binds each value as a named
' parameter, and runs it on the class's connection, `connessione`. All three share the class-level
' `comando` field. Each call disposes the command left by the previous call and stores its own
' command there, so calls must not overlap on the same instance. The connection has to be open
' before any of these methods is called, because ExecuteNonQuery runs on it directly.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    Public Sub Inserisci_51(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object)
        Dim str As String
        str = "select * from " & nometabella & ""
        ' Disposes the command left by any earlier call on this instance before the field is
        ' overwritten; otherwise that command would be dropped without its resources being
        ' released.
        If comando IsNot Nothing Then comando.Dispose()
        ' A fresh command starts with an empty Parameters collection. Reusing the old command
        ' would keep the previous call's @PARAM_n entries, and the AddWithValue calls below would
        ' then add the same names a second time. The text given here is replaced before execution,
        ' so only the connection passed to the constructor matters for the insert.
        comando = New SqlCeCommand(str, connessione)
        Dim SQL As String
        ' For example, nometabella "T" and a column list "c1, c2, ..., c51" give "insert into T
        ' (c1, c2, ..., c51) values (@PARAM_1, ..., @PARAM_51)". A table name or column name
        ' containing spaces or reserved words must already carry its own brackets, because the
        ' text is not quoted here.
        SQL = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51)"
        ' Each placeholder in the SQL text is matched by name to a parameter added here. The
        ' parameter's database type is inferred from the runtime type of the value passed in, so
        ' the value must be of a type the target column can accept.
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
        comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
        comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
        comando.Parameters.AddWithValue("@PARAM_50", PARAM_50)
        comando.Parameters.AddWithValue("@PARAM_51", PARAM_51)
        ' The command text is set to the insert statement only here, after all parameters are in
        ' place. This assignment is what makes the executed statement the insert rather than the
        ' text given to the constructor.
        comando.CommandText = SQL
        ' The count of affected rows is discarded. A database error, such as a wrong column name,
        ' a type mismatch or a constraint violation, is not caught here and reaches the caller. In
        ' that case `comando` still holds the failed command until the next call disposes it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same as the 51-value version, but the column list must name exactly 52 columns, in the order
    ''' of PARAM_1 to PARAM_52.
    ''' </summary>
    Public Sub Inserisci_52(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object)
        Dim str As String
        str = "select * from " & nometabella & ""
        ' Releases the previous command held in the shared field, which may have been created by
        ' any of the three methods, before replacing it.
        If comando IsNot Nothing Then comando.Dispose()
        ' Uses a new command so no parameters from an earlier call are still in its collection.
        comando = New SqlCeCommand(str, connessione)
        Dim SQL As String
        ' Names 52 placeholders, @PARAM_1 to @PARAM_52, after the column list supplied by the
        ' caller; with 52 columns, column k is paired with @PARAM_k.
        SQL = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52)"
        ' Binds each argument to the placeholder with the same number; the type of each parameter
        ' follows the runtime type of the value passed in.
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
        comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
        comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
        comando.Parameters.AddWithValue("@PARAM_50", PARAM_50)
        comando.Parameters.AddWithValue("@PARAM_51", PARAM_51)
        ' This last placeholder is what separates this method from the 51-value version. If its
        ' name did not match @PARAM_52 in the SQL text, the statement would fail when run.
        comando.Parameters.AddWithValue("@PARAM_52", PARAM_52)
        ' The insert text replaces the constructor's text only after every parameter exists, just
        ' before execution.
        comando.CommandText = SQL
        ' Runs the insert on `connessione`. Errors propagate to the caller unhandled, and the
        ' command stays in `comando` until the next insert disposes it.
        comando.ExecuteNonQuery()
    End Sub

    Public Sub Inserisci_53(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object)
        Dim str As String
        str = "select * from " & nometabella & ""
        ' Disposes any command from an earlier call on this instance. Disposing it here, before
        ' the new command is created, means at most one command per instance is held in the field.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with no parameters, so the names added below cannot clash with
        ' names kept from an earlier call.
        comando = New SqlCeCommand(str, connessione)
        Dim SQL As String
        ' With a column list "c1, ..., c53", this produces "insert into <nometabella> (c1, ...,
        ' c53) values (@PARAM_1, ..., @PARAM_53)"; the table and column text are taken verbatim
        ' from the caller.
        SQL = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53)"
        ' Adds one named parameter per argument, @PARAM_1 through @PARAM_53. Every placeholder in
        ' the statement must have a parameter of the same name here before it runs.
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
        comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
        comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
        comando.Parameters.AddWithValue("@PARAM_50", PARAM_50)
        comando.Parameters.AddWithValue("@PARAM_51", PARAM_51)
        comando.Parameters.AddWithValue("@PARAM_52", PARAM_52)
        ' The 53rd value completes the set; every placeholder in the statement now has a parameter
        ' of the same name.
        comando.Parameters.AddWithValue("@PARAM_53", PARAM_53)
        ' The executed statement becomes the insert only once this assignment is made.
        comando.CommandText = SQL
        ' Inserts the row through `connessione`, which must already be open. The rows-affected
        ' result is ignored, and any database exception reaches the caller.
        comando.ExecuteNonQuery()
    End Sub

End Class
