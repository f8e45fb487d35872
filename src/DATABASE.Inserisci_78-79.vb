' Inserts one row into a named table of a SQL Server Compact database, with one method for rows of
' 78 values and one for rows of 79. Each method builds an INSERT statement by joining the caller's
' table name and column list with a fixed run of named placeholders, from @PARAM_1 upward. It then
' binds each argument to the placeholder with the same number and runs the statement. Both methods
' share the class fields comando and connessione: each call disposes the previous command in
' comando, creates a new one on connessione and leaves it in comando after returning. The
' connection must already be open when either method is called. Nothing is returned, and any error
' raised by the database engine reaches the caller, because neither method catches it.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE

    ''' <summary>
    ''' Inserts a single row of exactly 78 values. The caller supplies the table name and a
    ''' comma-separated column list written as SQL text, and the list must name 78 columns. The
    ''' order of the list decides where each value goes: PARAM_1 fills the first listed column,
    ''' PARAM_2 the second, and so on. For example, with nometabella = "T" and a column list "c1,
    ''' c2, ..., c78", PARAM_1 lands in c1 and PARAM_78 in c78. A list naming fewer or more columns
    ''' makes the column and value counts of the INSERT disagree, and the engine rejects it when the
    ''' command runs.
    ''' </summary>
    Public Sub Inserisci_78(ByVal nometabella As String, _
      ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, _
ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, _
ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, _
ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, _
ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, _
ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, _
ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, _
ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, _
ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, _
ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, _
ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, _
ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, _
ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, _
ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, _
ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, _
ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, _
ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, _
ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, ByVal PARAM_71 As Object, _
ByVal PARAM_72 As Object, ByVal PARAM_73 As Object, ByVal PARAM_74 As Object, ByVal PARAM_75 As Object, _
ByVal PARAM_76 As Object, ByVal PARAM_77 As Object, ByVal PARAM_78 As Object)

        Dim sql = "select * from " & nometabella & ""
        ' Disposing the command that an earlier call of either method left in comando frees its
        ' resources before the field is reassigned. When the field is Nothing, as it is before any
        ' command has been stored, the check skips the dispose.
        If comando IsNot Nothing Then comando.Dispose()
        ' A fresh command on every call means its Parameters collection starts empty, so the
        ' AddWithValue calls below produce exactly 78 parameters. Reusing the previous command
        ' would keep that call's parameters attached as well. The new command stays in the shared
        ' comando field after this method returns.
        comando = New SqlCeCommand(sql, connessione)
        ' The table name and column list go into the statement verbatim as SQL text, so they must
        ' already be valid names in the database's syntax; only the values travel as parameters.
        ' The result has the form insert into T (c1, ..., c78) values (@PARAM_1, ..., @PARAM_78),
        ' with the placeholders numbered 1 to 78 without gaps.
        Dim strsql = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, " & _
"@PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, " & _
"@PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, " & _
"@PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, " & _
"@PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, " & _
"@PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, " & _
"@PARAM_70, @PARAM_71, @PARAM_72, @PARAM_73, @PARAM_74, @PARAM_75, @PARAM_76, @PARAM_77, @PARAM_78)"
        ' AddWithValue infers each parameter's database type from the runtime type of the value
        ' passed, so an Integer argument binds as an integer and a String as text. To store a
        ' database NULL, the caller passes DBNull.Value.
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
        comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
        comando.Parameters.AddWithValue("@PARAM_73", PARAM_73)
        comando.Parameters.AddWithValue("@PARAM_74", PARAM_74)
        comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
        comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
        comando.Parameters.AddWithValue("@PARAM_77", PARAM_77)
        ' This is the last of the 78 bindings. Adding a column to this method means adding three
        ' things with the same number: a new parameter in the signature, a new placeholder in the
        ' INSERT text and a new binding here.
        comando.Parameters.AddWithValue("@PARAM_78", PARAM_78)
        ' The INSERT text is assigned only after every parameter has been added. Each name in the
        ' Parameters collection must match an @PARAM_n placeholder in this text, because the
        ' values are bound by name rather than by position.
        comando.CommandText = strsql
        ' ExecuteNonQuery runs the INSERT on connessione and returns the number of affected rows,
        ' which is discarded here. A constraint violation, a type mismatch or a closed connection
        ' raises an exception that leaves the method. In that case comando still holds this
        ' command until the next call of either method disposes it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Follows the same contract as the 78-value method, extended by one: the column list must name
    ''' exactly 79 columns, and PARAM_79 fills the last of them. The two methods share no code, so
    ''' any change to how rows are inserted has to be made in both.
    ''' </summary>
    Public Sub Inserisci_79(ByVal nometabella As String, _
     ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, _
ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, _
ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, _
ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, _
ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, _
ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, _
ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, _
ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, _
ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, _
ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, _
ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, _
ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, _
ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, _
ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, _
ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, _
ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, _
ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, _
ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, ByVal PARAM_71 As Object, _
ByVal PARAM_72 As Object, ByVal PARAM_73 As Object, ByVal PARAM_74 As Object, ByVal PARAM_75 As Object, _
ByVal PARAM_76 As Object, ByVal PARAM_77 As Object, ByVal PARAM_78 As Object, ByVal PARAM_79 As Object)

        Dim sql = "select * from " & nometabella & ""
        ' Disposes whatever command is in the shared comando field, including one created by
        ' Inserisci_78, because both methods store their command there.
        If comando IsNot Nothing Then comando.Dispose()
        ' Creating a new command per call keeps the parameter collection empty at the start, so
        ' exactly 79 parameters are present when the INSERT runs.
        comando = New SqlCeCommand(sql, connessione)
        ' The placeholders run from @PARAM_1 to @PARAM_79 without gaps. With a 79-column list such
        ' as (c1, ..., c79), c1 receives PARAM_1 and c79 receives PARAM_79.
        Dim strsql = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, " & _
"@PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, " & _
"@PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, " & _
"@PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, " & _
"@PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, " & _
"@PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, " & _
"@PARAM_70, @PARAM_71, @PARAM_72, @PARAM_73, @PARAM_74, @PARAM_75, @PARAM_76, @PARAM_77, @PARAM_78, @PARAM_79)"
        ' Each value is bound under the name of its matching placeholder, and its database type
        ' again comes from the runtime type of the argument.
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
        comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
        comando.Parameters.AddWithValue("@PARAM_73", PARAM_73)
        comando.Parameters.AddWithValue("@PARAM_74", PARAM_74)
        comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
        comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
        comando.Parameters.AddWithValue("@PARAM_77", PARAM_77)
        comando.Parameters.AddWithValue("@PARAM_78", PARAM_78)
        ' This binding is the one that distinguishes this method from the 78-value one. Its name
        ' must stay identical to the @PARAM_79 placeholder in the INSERT text.
        comando.Parameters.AddWithValue("@PARAM_79", PARAM_79)
        ' Only now does the command carry the INSERT text, once all 79 parameters are in place.
        comando.CommandText = strsql
        ' Runs the INSERT once, adding one row. The affected-row count is discarded, and any
        ' database error goes straight to the caller.
        comando.ExecuteNonQuery()
    End Sub

End Class
