' Inserts one row into a named table of a SQL Server Compact database, with one method per number
' of values: 30, 31, 36 or 38. Each method takes the same steps in the same order. It disposes
' whatever command the shared comando field still holds, builds a new SqlCeCommand on the shared
' connessione field, binds each argument to a numbered placeholder from @PARAM_1 up to @PARAM_N,
' sets the insert text and executes it. Because comando is a class field, these methods share it
' with any other member of DATABASE that uses it, and each call leaves its own command there until
' the next call replaces it.
Partial Public Class DATABASE
    Public Sub Inserisci_30(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object)
        Dim azione As String = "select * from " & nometabella & ""
        ' The previous command is released before the field is overwritten, so each DATABASE
        ' instance holds one live command. The new command also starts with an empty Parameters
        ' collection, so @PARAM names bound by an earlier call cannot clash with or sit alongside
        ' this call's bindings.
        If comando IsNot Nothing Then comando.Dispose()
        ' The command uses the shared connessione field, which must already be open when
        ' ExecuteNonQuery runs, because nothing in this method opens or closes it.
        comando = New System.Data.SqlServerCe.SqlCeCommand(azione, connessione)
        ' Each placeholder in the values clause is paired by name with the parameter of the same
        ' number added below. A placeholder with no matching parameter makes execution fail.
        Dim APPOGGIO As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30)"
        ' AddWithValue infers the database type from the runtime type of each Object argument, so
        ' callers control the mapping by what they pass. For example, an Integer binds as an
        ' integer value and a String binds as text.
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
        ' The text can be set after the parameters are bound because the Parameters collection
        ' does not depend on it. Only the text present when ExecuteNonQuery runs is sent.
        comando.CommandText = APPOGGIO
        ' The affected-row count returned here is discarded. Any engine error, such as an unknown
        ' table, a column-count mismatch or a failed type conversion, propagates uncaught to the
        ' caller. In that case comando still holds this command until the next call disposes it.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same steps as Inserisci_30, but for 31 values. nomeelencocolonne must name exactly 31
    ''' columns, filled in order by PARAM_1 through PARAM_31.
    ''' </summary>
    Public Sub Inserisci_31(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object)
        Dim azione As String = "select * from " & nometabella & ""
        ' Disposing first and then creating a fresh command keeps the parameter list limited to
        ' this call's 31 bindings.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New System.Data.SqlServerCe.SqlCeCommand(azione, connessione)
        ' With table T, this yields "insert into T (…31 columns…) values (@PARAM_1, …,
        ' @PARAM_31)", one placeholder per argument.
        Dim APPOGGIO As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31)"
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
        ' The signature, the values clause and this list of bindings must always change together.
        ' A value added to only one of them leaves a placeholder unbound or a parameter with no
        ' matching placeholder.
        comando.Parameters.AddWithValue("@PARAM_31", PARAM_31)
        comando.CommandText = APPOGGIO
        ' The insert runs on the shared connection. Errors reach the caller directly, because
        ' there is no handling here.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same steps as the smaller overloads, for 36 values. The column list in nomeelencocolonne
    ''' must hold exactly 36 names in the order PARAM_1 through PARAM_36 supply them, because the
    ''' engine pairs columns and values by position.
    ''' </summary>
    Public Sub Inserisci_36(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object)
        Dim azione As String = "select * from " & nometabella & ""
        ' This overload uses the same shared field, so a command left by any of the other
        ' overloads is disposed here too.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New System.Data.SqlServerCe.SqlCeCommand(azione, connessione)
        ' The text grows to 36 placeholders. A wrong column count shows up only when the statement
        ' executes, not when the string is built.
        Dim APPOGGIO As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36)"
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
        ' @PARAM_36 is the last binding. Its position in the values clause must line up with the
        ' 36th name in nomeelencocolonne.
        comando.Parameters.AddWithValue("@PARAM_36", PARAM_36)
        comando.CommandText = APPOGGIO
        ' Runs the 36-value insert. Any failure propagates, and the command stays in comando until
        ' it is replaced.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Largest overload, inserting 38 values. nomeelencocolonne must list exactly 38 columns in the
    ''' same order as PARAM_1 through PARAM_38.
    ''' </summary>
    Public Sub Inserisci_38(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object)
        Dim azione As String = "select * from " & nometabella & ""
        ' As in each overload, the old command is disposed before the new one replaces it in the
        ' field, so no disposed object is ever reused.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New System.Data.SqlServerCe.SqlCeCommand(azione, connessione)
        ' The values clause runs from @PARAM_1 to @PARAM_38. Each name must match one AddWithValue
        ' call below, with no gaps and no duplicates.
        Dim APPOGGIO As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38)"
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
        ' Arguments passed as Object keep their runtime types, so a value whose type the target
        ' column cannot convert fails here at execution rather than at the call site.
        comando.Parameters.AddWithValue("@PARAM_38", PARAM_38)
        comando.CommandText = APPOGGIO
        ' The insert executes against the already-open connection, and the row-count result is not
        ' returned to the caller.
        comando.ExecuteNonQuery()
    End Sub
End Class
