' Inserts one row into a SQL Server Compact table whose name and column list the caller passes as
' text, with 54 or 64 values bound as named parameters. Each method disposes the command held in
' the shared comando field, builds a new one on the shared connessione, attaches the values as
' @PARAM_1 onward, swaps in the INSERT text and runs it. The command stays in comando after the
' call, and the next call to either method replaces it, so both methods share that one slot.
' Nothing here opens the connection, so it must already be open before either method is called.
Imports System.Data.Sqlserverce

Partial Public Class DATABASE

    ''' <summary>
    ''' The caller must put exactly 54 comma-separated column names in nomeelencocolonne, in the
    ''' same order as the values: the first listed column receives PARAM_1, the second PARAM_2, and
    ''' so on. For example, with "colA, colB, …" naming 54 columns, PARAM_1 lands in colA and
    ''' PARAM_54 in the 54th name. A list with a different count gives the INSERT unequal column and
    ''' value counts, and the engine rejects it when it runs.
    ''' </summary>
    Public Sub Inserisci_54(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object)
        Dim SQL As String = "select * from " & nometabella & ""
        ' The check covers the first call, when comando is still Nothing; on later calls the
        ' previous command is released before the field is overwritten, so only one command object
        ' is held at a time.
        If comando IsNot Nothing Then comando.Dispose()
        ' A freshly built command starts with an empty Parameters collection, so the @PARAM names
        ' added below cannot pile up or collide with those left from an earlier call.
        comando = New SqlCeCommand(SQL, connessione)
        Dim mySqlCmd As String
        ' The table name and column list are concatenated into the statement as given, so they
        ' must already be valid identifier text; only the values travel as parameters. With
        ' nometabella "T" and columns "a, b, …", the text becomes "insert into T (a, b, …) values
        ' (@PARAM_1, @PARAM_2, …)".
        mySqlCmd = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54)"
        ' AddWithValue infers each parameter's database type from the runtime type of the object
        ' passed, so the .NET type of each argument decides what is sent for its column. To store
        ' a database NULL, the caller passes DBNull.Value.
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
        ' The placeholders in this text are matched to the parameters by name when the command
        ' executes. Every @PARAM_n must therefore appear both here and in the collection built
        ' above.
        comando.CommandText = mySqlCmd
        ' Runs the INSERT and discards the affected-row count it returns. With no handler here,
        ' any failure propagates to the caller: a closed connection, a column-count mismatch, or a
        ' value the column cannot hold. The command keeps its parameters in comando afterward.
        comando.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Follows the same steps as Inserisci_54 but takes 64 values, so nomeelencocolonne must name
    ''' exactly 64 columns in order; the 55th listed column receives PARAM_55, and so on through the
    ''' 64th.
    ''' </summary>
    Public Sub Inserisci_64(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object)
        Dim SQL As String = "select * from " & nometabella & ""
        ' As in Inserisci_54, this releases whatever command the last call left behind, whichever
        ' of the two methods made it, because both write to the same comando field.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(SQL, connessione)
        Dim mySqlCmd As String
        ' The placeholder list here runs to @PARAM_64 and must stay in step with the 64
        ' AddWithValue calls below. A placeholder with no matching parameter makes execution fail,
        ' and the column count in nomeelencocolonne must match the placeholder count.
        mySqlCmd = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, @PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64)"
        ' Each value is bound under the name that its position in the placeholder list uses, which
        ' is how PARAM_1 reaches the first listed column.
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
        ' PARAM_55 through PARAM_64 are the ten values beyond what Inserisci_54 accepts; the lines
        ' before this one bind the values exactly as that method does.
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
        ' The INSERT text replaces the command's initial text only after all 64 parameters are
        ' attached, and the command stays bound to connessione from its construction.
        comando.CommandText = mySqlCmd
        ' Executes the single-row insert with no transaction or handler here. Whether the row is
        ' committed depends on the connection's own transaction state, and errors reach the caller
        ' with comando still holding this command.
        comando.ExecuteNonQuery()

    End Sub

End Class
