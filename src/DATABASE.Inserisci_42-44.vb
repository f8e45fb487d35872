' Inserts one row into a SQL Server Compact table, with one method for each value count: 42, 43
' and 44, differing only in how many values they bind. Each method disposes the command held in
' the shared field comando, creates a new SqlCeCommand on the shared connessione, binds its
' arguments as named parameters from @PARAM_1 upward, then sets the insert text and runs it.
' Because comando is shared across the class, each call disposes whatever command an earlier call
' left there, and the new command stays in the field after the method returns. The caller picks
' the method whose count matches the number of columns it lists, and connessione must be open when
' the insert runs.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

#Region "Inserisci"

#Region "Visual Basic .NET"

    ''' <summary>
    ''' Binds exactly 42 values. nomeelencocolonne is a comma-separated list of 42 column names, and
    ''' the Nth name receives PARAM_N. For example, "Codice, Nome, ..." puts PARAM_1 into Codice and
    ''' PARAM_2 into Nome. A list with a different number of names does not match the 42
    ''' placeholders, and the engine rejects the statement when it runs.
    ''' </summary>
    Public Sub Inserisci_42(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object)
        ' This text only initialises the command. CommandText is overwritten with the insert
        ' statement before execution, so the select is never sent.
        Dim primaSelezione As String = "select * from " & nometabella & ""
        ' Releases the command left by the previous call of any method that uses the shared field,
        ' before the field is pointed at a new one. Without this, each call would leave an
        ' undisposed command behind.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection. That is why the @PARAM names
        ' added below cannot clash with names added by an earlier call.
        comando = New SqlCeCommand(primaSelezione, connessione)

        ' nometabella and nomeelencocolonne go into the SQL text exactly as given, so they must
        ' already be valid table and column identifiers. Only the values travel as parameters.
        ' Placeholder @PARAM_n sits at position n of the values list, which ties each argument to
        ' the column at the same position.
        Dim sql As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42)"
        ' AddWithValue works out each parameter's database type from the runtime type of the value
        ' passed in, so the caller decides the stored type by the .NET type of each argument.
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
        ' The last placeholder in the text is @PARAM_42, so this is the last parameter the
        ' statement needs.
        comando.Parameters.AddWithValue("@PARAM_42", PARAM_42)
        ' Setting the text after the parameters works because the Parameters collection belongs to
        ' the command, not to its text. The parameters bound above therefore stay attached once
        ' the insert replaces the select.
        comando.CommandText = sql
        ' Executes the insert on connessione. Any error, such as a closed connection, a wrong
        ' column count or a constraint violation, is not caught here and passes to the caller. No
        ' row is added in that case.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same sequence as the 42-value version, with one more value. Here nomeelencocolonne must name
    ''' 43 columns, and the 43rd name receives PARAM_43.
    ''' </summary>
    Public Sub Inserisci_43(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object)
        Dim primaSelezione As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        ' The new command replaces the disposed one in comando and stays there after this call,
        ' until the next call to any of these methods disposes it.
        comando = New SqlCeCommand(primaSelezione, connessione)

        ' The values list has 43 placeholders, @PARAM_1 to @PARAM_43, in the same order as the
        ' columns named by the caller.
        Dim sql As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43)"
        ' Each name added here has to match a placeholder in the insert text. A placeholder with
        ' no parameter added makes the statement fail when it runs.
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
        ' Binds the 43rd and last value, matching the final placeholder in the values list.
        comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
        ' Replaces the select text with the insert. The 43 parameters bound above stay on the
        ' command.
        comando.CommandText = sql
        ' Runs the single-row insert. Failures pass to the caller uncaught.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Inserts a row of 44 values. nomeelencocolonne must name 44 columns in the order PARAM_1 to
    ''' PARAM_44 are passed. For example, with 44 names, the 10th name receives PARAM_10.
    ''' </summary>
    Public Sub Inserisci_44(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object)
        Dim primaSelezione As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        ' As in the other versions, the earlier command is disposed first, then a new command with
        ' an empty parameter collection is created on connessione.
        comando = New SqlCeCommand(primaSelezione, connessione)

        ' Holds 44 placeholders. The table and column list are joined into the text as given,
        ' while all 44 values are bound separately below.
        Dim sql As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44)"
        ' Adds the parameters in the same order as the placeholders, from @PARAM_1 upward.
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
        ' The 44th parameter completes the set that the insert text refers to.
        comando.Parameters.AddWithValue("@PARAM_44", PARAM_44)
        ' Switches the command to the insert text. The 44 bound parameters remain on the command.
        comando.CommandText = sql
        ' Executes the insert. An exception leaves the command in comando, and the next call to
        ' any of these methods disposes it.
        comando.ExecuteNonQuery()
    End Sub

#End Region

#End Region

End Class
