' Adds to the DATABASE class two methods that each insert one row into a SQL Server Compact table,
' one taking 71 values and one taking 72. Both follow the same path: dispose whatever command the
' shared comando field holds, build a new SqlCeCommand on the connessione connection, bind each
' value as a named parameter @PARAM_n in argument order, then switch the command text to an INSERT
' and execute it. The table name and the column list arrive as raw strings and are joined into the
' SQL text, while row values travel only as parameters. Because comando is a field, calls on the
' same instance replace one another's command, and the last one stays in the field until the next
' call disposes it.
Partial Public Class DATABASE

#Region "Inserisci"

    ''' <summary>
    ''' Inserts one row into nometabella, with PARAM_1 through PARAM_71 going to the columns named
    ''' in nomeelencocolonne in the same order. nomeelencocolonne must be a comma-separated list of
    ''' exactly 71 column names, since the VALUES clause always carries 71 placeholders. No value is
    ''' checked or converted here, and the affected-row count from ExecuteNonQuery is discarded. Any
    ''' engine error, such as a type mismatch or a constraint violation, propagates to the caller.
    ''' </summary>
    Public Sub Inserisci_71(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, ByVal PARAM_71 As Object)
        Dim query_select As String = "select * from " & nometabella & ""
        ' The previous command is released before the field is reassigned, so repeated inserts do
        ' not pile up live command objects. This also means no earlier caller may still be using
        ' comando when this runs.
        If comando IsNot Nothing Then comando.Dispose()
        ' A fresh command starts with an empty Parameters collection, so parameters from an
        ' earlier insert cannot leak into this one. Its initial text is replaced at the
        ' CommandText assignment below, before anything executes.
        comando = New SqlServerCe.SqlCeCommand(query_select, connessione)
        ' Worked example: with nometabella "T" and nomeelencocolonne "A, B, ..., Z71", the text
        ' becomes "insert into T (A, B, ..., Z71) values (@PARAM_1, ..., @PARAM_71)". The n-th
        ' column listed receives PARAM_n, so reordering the column list silently moves values into
        ' different columns.
        Dim query As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, @PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, @PARAM_70, @PARAM_71)"
        ' Each placeholder in the INSERT text is matched by name to a parameter added here, and
        ' AddWithValue takes the parameter's type from the runtime type of the value passed. A
        ' renamed placeholder without a matching parameter, or the reverse, makes the insert fail.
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
        comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
        comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
        comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        ' This is the last of the 71 bindings, so the parameter count now equals the placeholder
        ' count in the query text.
        comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
        ' The text is swapped only after all parameters are bound. The command keeps its
        ' parameters and its connection, so only the statement changes.
        comando.CommandText = query
        ' The command runs on connessione, which must already be open. The command object is not
        ' disposed afterwards and stays in comando until the next insert replaces it.
        comando.ExecuteNonQuery()
    End Sub


    ''' <summary>
    ''' Same procedure as Inserisci_71, widened to 72 values. nomeelencocolonne must name exactly 72
    ''' columns, with PARAM_72 going to the last one. Callers choose the overload whose arity
    ''' matches the number of columns they fill.
    ''' </summary>
    Public Sub Inserisci_72(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, ByVal PARAM_71 As Object, ByVal PARAM_72 As Object)
        Dim query_select As String = "select * from " & nometabella & ""
        ' Frees the command left by any earlier call on this instance, whichever insert method
        ' created it, before replacing it in the shared field.
        If comando IsNot Nothing Then comando.Dispose()
        ' A newly created command, bound to the shared connection, guarantees that only this
        ' call's 72 parameters are present when it executes.
        comando = New SqlServerCe.SqlCeCommand(query_select, connessione)
        ' The 72nd placeholder, @PARAM_72, is the only difference from the Inserisci_71 text.
        ' Omitting it while keeping 72 columns in nomeelencocolonne would make the engine reject
        ' the column-to-value count.
        Dim query As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, @PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, @PARAM_70, @PARAM_71, @PARAM_72)"
        ' Bindings follow the placeholder order, one AddWithValue per argument, and are matched to
        ' the SQL text by name rather than by position.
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
        comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
        comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
        comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
        ' The extra binding that pairs with @PARAM_72. It must be kept in step with the
        ' placeholder list above if either is renamed.
        comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
        ' The INSERT replaces the initial text only once every parameter is bound, and the
        ' bindings carry over unchanged.
        comando.CommandText = query
        ' Executes the single-row insert on the already-open connection, and any exception reaches
        ' the caller. The command remains in comando after this call and is disposed only by the
        ' next call that replaces it.
        comando.ExecuteNonQuery()
    End Sub

#End Region


End Class
