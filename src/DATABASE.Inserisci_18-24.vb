' Inserts one row into a named SQL Server Compact table, with one public method for each value
' count from 18 to 24. Every method takes the same path: it disposes the command held in the
' comando field, builds a new SqlCeCommand on the connessione field, binds the values as @PARAM_1
' to @PARAM_N, swaps in an INSERT text with matching placeholders, and executes it. Only the
' values go through parameters; the table name and column list are spliced into the SQL text as
' given. The connection must be open before any call, and the finished command stays in comando
' until the next call replaces it.
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic
Partial Public Class DATABASE

    ''' <summary>
    ''' Inserts one row of 18 values. nomeelencocolonne must be a comma-separated list of exactly 18
    ''' column names, in the same order as PARAM_1 to PARAM_18, because values are matched to
    ''' columns by position. Errors from the engine (unknown table, type mismatch, constraint
    ''' violation, closed connection) are not caught and reach the caller.
    ''' </summary>
    Public Sub Inserisci_18(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object)
        ' The command is created with this SELECT text, but the text is replaced before execution,
        ' so only the INSERT ever runs.
        Dim comandostring As String = "select * from " & nometabella & ""
        ' Disposes whatever command an earlier call left in comando before the field is
        ' overwritten. Without this, each insert would leave the previous command undisposed.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection. That is why the same @PARAM
        ' names can be added again on every call without clashing with names from the previous
        ' insert.
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' With nometabella "T" and columns "A, B, ..., R", the text becomes "insert into T (A, B,
        ' ..., R) values (@PARAM_1, ..., @PARAM_18)". If the list names 17 or 19 columns, the
        ' column and value counts differ and the engine rejects the statement when it runs.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18)"

        ' AddWithValue infers each parameter's database type from the runtime type of the value,
        ' so callers must pass values whose .NET type suits the target column. To store SQL NULL,
        ' pass DBNull.Value as usual in ADO.NET.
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
        ' All 18 names here must match the placeholders in queryinserimento exactly. Renaming one
        ' without the other leaves a placeholder unbound, and the insert fails.
        comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)

        ' Only the text changes here; the parameters added above stay attached to the command and
        ' are sent with the INSERT.
        comando.CommandText = queryinserimento
        ' ExecuteNonQuery does not open the connection, so connessione must already be open. The
        ' returned count of affected rows is discarded, so the caller cannot tell from this method
        ' how many rows were written.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same steps as Inserisci_18 with one more value. The column list must name exactly 19
    ''' columns, and the nth name receives PARAM_n.
    ''' </summary>
    Public Sub Inserisci_19(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' The placeholders run from @PARAM_1 to @PARAM_19. For example, with columns "C1, ...,
        ' C19", the value in PARAM_19 is written to C19.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19)"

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
        ' The added parameter must be named @PARAM_19 to bind to the last placeholder in the text
        ' above.
        comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)

        comando.CommandText = queryinserimento
        ' Runs the INSERT on the open connection; any engine error propagates, and comando keeps
        ' this command until the next call disposes it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Twenty-value version. The column list must hold exactly 20 names, matched by position to
    ''' PARAM_1 through PARAM_20.
    ''' </summary>
    Public Sub Inserisci_20(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' The placeholder list must grow together with the parameter list below. A 20-name column
        ' list against these 20 placeholders gives one INSERT row.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20)"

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
        ' The last binding pairs the name @PARAM_20 with the value PARAM_20. Leaving it out would
        ' leave the final placeholder in the text without a value.
        comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)

        comando.CommandText = queryinserimento
        ' Only the INSERT executes; the SELECT text given to the constructor was overwritten by
        ' the assignment just before.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Twenty-one-value version. The preconditions are the same as the others: open connection,
    ''' valid table name, and exactly 21 column names in the order of the arguments.
    ''' </summary>
    Public Sub Inserisci_21(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' The 21 placeholders line up one-to-one with the 21 column names, so the column named in
        ' position k receives @PARAM_k.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21)"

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
        ' The number of AddWithValue calls must equal the number of placeholders in
        ' queryinserimento, which is 21 here.
        comando.Parameters.AddWithValue("@PARAM_21", PARAM_21)

        comando.CommandText = queryinserimento
        ' Executes after the CommandText swap; the sequence of dispose, create, bind, set text,
        ' execute is the same in every method here.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Twenty-two-value version. Argument order decides which column each value lands in, so
    ''' swapping two arguments swaps the stored values without raising an error if their types fit
    ''' both columns.
    ''' </summary>
    Public Sub Inserisci_22(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' The 22 placeholders are written out literally, so adding a method for a larger count
        ' means extending both this text and the parameter list.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22)"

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
        ' The binding for @PARAM_22 closes the set of 22 values expected by the INSERT text.
        comando.Parameters.AddWithValue("@PARAM_22", PARAM_22)

        comando.CommandText = queryinserimento
        ' As in the other methods, no transaction is started here. Each call commits or fails on
        ' its own, according to the connection's current state.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Twenty-three-value version. The column list is spliced into the SQL unchanged, so it must
    ''' already be valid SQL Server Compact syntax with exactly 23 names.
    ''' </summary>
    Public Sub Inserisci_23(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' With a column list of 23 names, placeholder @PARAM_23 corresponds to the 23rd name.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23)"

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
        ' This is the 23rd and last binding. Its name must match the placeholder text exactly for
        ' the value to reach the statement.
        comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)

        comando.CommandText = queryinserimento
        ' The command stays in comando after execution and is disposed only when the next call to
        ' one of these methods replaces it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Twenty-four-value version, the largest here. A row needing more values than 24 has no method
    ''' among these.
    ''' </summary>
    Public Sub Inserisci_24(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object)
        Dim comandostring As String = "select * from " & nometabella & ""
        If comando IsNot Nothing Then comando.Dispose()
        Me.comando = New SqlCeCommand(comandostring, Me.connessione)
        Dim queryinserimento As String

        ' The text ends with @PARAM_24, so the column list must contain exactly 24 names for the
        ' counts to agree.
        queryinserimento = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24)"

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
        ' The bindings run from @PARAM_1 to @PARAM_24 in the same order as the placeholders,
        ' though the engine matches them by name rather than by their position in the collection.
        comando.Parameters.AddWithValue("@PARAM_24", PARAM_24)

        comando.CommandText = queryinserimento
        ' Runs the 24-value INSERT on the already open connessione. The affected-row count is
        ' dropped and exceptions go to the caller.
        comando.ExecuteNonQuery()
    End Sub

End Class
