' Inserts one row into a SQL Server Compact table, with one method for rows of 65 values and one
' for rows of 70. Both follow the same steps: dispose the command held in the class-level field
' comando, build a new one on the shared connessione, assemble an insert statement from the
' caller's table name and column list plus numbered placeholders, bind each argument to its
' placeholder, then execute. Neither method opens the connection, so connessione must already be
' open before either is called. Because both methods reuse the same field, each call disposes the
' command left by whichever insert ran before it.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE


    'INSERISCI
#Region "INSERISCI"

    'INSERISCI NEL DB
    Public Sub Inserisci_65(ByVal nometabella As String, ByVal nomeelencocolonne As String,
                     ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, ByVal PARAM_65 As Object)

        ' The select text is only the command's starting text. It is overwritten by the
        ' CommandText assignment just before execution, so only the insert statement reaches the
        ' database. The trailing empty string adds nothing to the text.
        Dim tabella As String = "select * from " & nometabella & ""
        ' Disposing the previous command releases it before the field is overwritten. Any caller
        ' still holding that earlier command object can no longer use it after this point.
        If comando IsNot Nothing Then comando.Dispose()
        ' A fresh command starts with an empty Parameters collection. That is what lets the 65
        ' AddWithValue calls below reuse the same names on every call without clashing with
        ' parameters left over from an earlier insert.
        comando = New SqlCeCommand(tabella, connessione)

        'inserisco nella tabella
        Dim comandoSql As String
        ' The table name and column list are pasted into the statement text as written, not bound
        ' as parameters, so they must be valid identifiers for the database. The list must name
        ' exactly 65 columns, because an insert pairs columns and values by position. For a list
        ' "a, b, c, ...", a receives PARAM_1, b receives PARAM_2 and c receives PARAM_3. A list of
        ' 64 or 66 names gives a count mismatch, and the engine rejects the statement when it
        ' runs.
        comandoSql = "insert into " &
                           nometabella &
                           " (" &
                           nomeelencocolonne &
                           ") values (" &
                           "@PARAM_1, " &
                           "@PARAM_2, " &
                           "@PARAM_3, " &
                           "@PARAM_4, " &
                           "@PARAM_5, " &
                           "@PARAM_6, " &
                           "@PARAM_7, " &
                           "@PARAM_8, " &
                           "@PARAM_9, " &
                           "@PARAM_10, " &
                           "@PARAM_11, " &
                           "@PARAM_12, " &
                           "@PARAM_13, " &
                           "@PARAM_14, " &
                           "@PARAM_15, " &
                           "@PARAM_16, " &
                           "@PARAM_17, " &
                           "@PARAM_18, " &
                           "@PARAM_19, " &
                           "@PARAM_20, " &
                           "@PARAM_21, " &
                           "@PARAM_22, " &
                           "@PARAM_23, " &
                           "@PARAM_24, " &
                           "@PARAM_25, " &
                           "@PARAM_26, " &
                           "@PARAM_27, " &
                           "@PARAM_28, " &
                           "@PARAM_29, " &
                           "@PARAM_30, " &
                           "@PARAM_31, " &
                           "@PARAM_32, " &
                           "@PARAM_33, " &
                           "@PARAM_34, " &
                           "@PARAM_35, " &
                           "@PARAM_36, " &
                           "@PARAM_37, " &
                           "@PARAM_38, " &
                           "@PARAM_39, " &
                           "@PARAM_40, " &
                           "@PARAM_41, " &
                           "@PARAM_42, " &
                           "@PARAM_43, " &
                           "@PARAM_44, " &
                           "@PARAM_45, " &
                           "@PARAM_46, " &
                           "@PARAM_47, " &
                           "@PARAM_48, " &
                           "@PARAM_49, " &
                           "@PARAM_50, " &
                           "@PARAM_51, " &
                           "@PARAM_52, " &
                           "@PARAM_53, " &
                           "@PARAM_54, " &
                           "@PARAM_55, " &
                           "@PARAM_56, " &
                           "@PARAM_57, " &
                           "@PARAM_58, " &
                           "@PARAM_59, " &
                           "@PARAM_60, " &
                           "@PARAM_61, " &
                           "@PARAM_62, " &
                           "@PARAM_63, " &
                           "@PARAM_64, " &
                           "@PARAM_65)"

        ' Each AddWithValue names the parameter exactly as its placeholder is spelled in
        ' comandoSql. It infers the parameter's database type from the runtime type of the value
        ' passed, so a String argument binds as text and an Integer as an integer. The standard
        ' ADO.NET way to store a SQL NULL is to pass DBNull.Value.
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
        ' Worked example of the positional rule: PARAM_30 ends up in the 30th name of
        ' nomeelencocolonne, whatever that column is called. Callers must therefore keep their
        ' argument order aligned with the order of the column list they pass.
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
        comando.Parameters.AddWithValue("@PARAM_53", PARAM_53)
        comando.Parameters.AddWithValue("@PARAM_54", PARAM_54)
        comando.Parameters.AddWithValue("@PARAM_55", PARAM_55)
        comando.Parameters.AddWithValue("@PARAM_56", PARAM_56)
        comando.Parameters.AddWithValue("@PARAM_57", PARAM_57)
        comando.Parameters.AddWithValue("@PARAM_58", PARAM_58)
        comando.Parameters.AddWithValue("@PARAM_59", PARAM_59)
        comando.Parameters.AddWithValue("@PARAM_60", PARAM_60)
        comando.Parameters.AddWithValue("@PARAM_61", PARAM_61)
        comando.Parameters.AddWithValue("@PARAM_62", PARAM_62)
        comando.Parameters.AddWithValue("@PARAM_63", PARAM_63)
        comando.Parameters.AddWithValue("@PARAM_64", PARAM_64)
        ' PARAM_65 matches the placeholder that closes the values list. Supporting a 66th column
        ' means adding a placeholder, an argument and an AddWithValue call together. Inserisci_70
        ' is this same pattern extended to 70 values.
        comando.Parameters.AddWithValue("@PARAM_65", PARAM_65)
        ' CommandText is replaced here, after the parameters are bound, which is what turns the
        ' select-based command into the insert. The bound parameters stay attached to the command
        ' through this assignment.
        comando.CommandText = comandoSql
        ' Runs the insert on the shared connection with no Try block. Constraint violations, type
        ' conversion failures or a closed connection surface as exceptions to the caller. The
        ' affected-row count returned by ExecuteNonQuery is discarded. On failure, the command
        ' remains in comando and is disposed by the next insert.
        comando.ExecuteNonQuery()

    End Sub


    'INSERISCI NEL DB
    Public Sub Inserisci_70(ByVal nometabella As String, ByVal nomeelencocolonne As String,
                     ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object)

        ' As in Inserisci_65, this select text is replaced before execution and never runs on its
        ' own.
        Dim tabella As String = "select * from " & nometabella & ""
        ' This method shares the comando field with Inserisci_65, so calling either method
        ' disposes the command created by whichever one ran last.
        If comando IsNot Nothing Then comando.Dispose()
        ' The new command starts with an empty Parameters collection, so the 70 names added below
        ' cannot collide with leftovers from a previous call.
        comando = New SqlCeCommand(tabella, connessione)

        'inserisco nella tabella
        Dim comandoSql As String
        ' This statement is identical to the 65-column one except for five extra placeholders,
        ' @PARAM_66 to @PARAM_70. nomeelencocolonne must now name exactly 70 columns, in the same
        ' order as the arguments. A column list built for Inserisci_65 fails here unless five
        ' names are appended.
        comandoSql = "insert into " &
                           nometabella &
                           " (" &
                           nomeelencocolonne &
                           ") values (" &
                           "@PARAM_1, " &
                           "@PARAM_2, " &
                           "@PARAM_3, " &
                           "@PARAM_4, " &
                           "@PARAM_5, " &
                           "@PARAM_6, " &
                           "@PARAM_7, " &
                           "@PARAM_8, " &
                           "@PARAM_9, " &
                           "@PARAM_10, " &
                           "@PARAM_11, " &
                           "@PARAM_12, " &
                           "@PARAM_13, " &
                           "@PARAM_14, " &
                           "@PARAM_15, " &
                           "@PARAM_16, " &
                           "@PARAM_17, " &
                           "@PARAM_18, " &
                           "@PARAM_19, " &
                           "@PARAM_20, " &
                           "@PARAM_21, " &
                           "@PARAM_22, " &
                           "@PARAM_23, " &
                           "@PARAM_24, " &
                           "@PARAM_25, " &
                           "@PARAM_26, " &
                           "@PARAM_27, " &
                           "@PARAM_28, " &
                           "@PARAM_29, " &
                           "@PARAM_30, " &
                           "@PARAM_31, " &
                           "@PARAM_32, " &
                           "@PARAM_33, " &
                           "@PARAM_34, " &
                           "@PARAM_35, " &
                           "@PARAM_36, " &
                           "@PARAM_37, " &
                           "@PARAM_38, " &
                           "@PARAM_39, " &
                           "@PARAM_40, " &
                           "@PARAM_41, " &
                           "@PARAM_42, " &
                           "@PARAM_43, " &
                           "@PARAM_44, " &
                           "@PARAM_45, " &
                           "@PARAM_46, " &
                           "@PARAM_47, " &
                           "@PARAM_48, " &
                           "@PARAM_49, " &
                           "@PARAM_50, " &
                           "@PARAM_51, " &
                           "@PARAM_52, " &
                           "@PARAM_53, " &
                           "@PARAM_54, " &
                           "@PARAM_55, " &
                           "@PARAM_56, " &
                           "@PARAM_57, " &
                           "@PARAM_58, " &
                           "@PARAM_59, " &
                           "@PARAM_60, " &
                           "@PARAM_61, " &
                           "@PARAM_62, " &
                           "@PARAM_63, " &
                           "@PARAM_64, " &
                           "@PARAM_65, " &
                           "@PARAM_66, " &
                           "@PARAM_67, " &
                           "@PARAM_68, " &
                           "@PARAM_69, " &
                           "@PARAM_70)"

        ' Values bind by the same rule as in Inserisci_65: the Nth argument goes to the Nth column
        ' in nomeelencocolonne, with its database type inferred from the runtime value.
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
        comando.Parameters.AddWithValue("@PARAM_53", PARAM_53)
        comando.Parameters.AddWithValue("@PARAM_54", PARAM_54)
        comando.Parameters.AddWithValue("@PARAM_55", PARAM_55)
        comando.Parameters.AddWithValue("@PARAM_56", PARAM_56)
        comando.Parameters.AddWithValue("@PARAM_57", PARAM_57)
        comando.Parameters.AddWithValue("@PARAM_58", PARAM_58)
        comando.Parameters.AddWithValue("@PARAM_59", PARAM_59)
        comando.Parameters.AddWithValue("@PARAM_60", PARAM_60)
        comando.Parameters.AddWithValue("@PARAM_61", PARAM_61)
        comando.Parameters.AddWithValue("@PARAM_62", PARAM_62)
        comando.Parameters.AddWithValue("@PARAM_63", PARAM_63)
        comando.Parameters.AddWithValue("@PARAM_64", PARAM_64)
        comando.Parameters.AddWithValue("@PARAM_65", PARAM_65)
        ' From here the bindings go beyond what the 65-value method covers. PARAM_66 to PARAM_70
        ' fill columns 66 to 70 of the caller's list.
        comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
        comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
        comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        ' The insert text is swapped in only after all 70 parameters are attached, as in the
        ' 65-value method.
        comando.CommandText = comandoSql
        ' Executes on the shared connection. Errors propagate to the caller uncaught, and the
        ' returned row count is ignored. Each call inserts exactly one row, so inserting several
        ' rows takes one call per row, and each call disposes the command left by the one before
        ' it.
        comando.ExecuteNonQuery()

    End Sub

#End Region


End Class
