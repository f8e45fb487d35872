' Inserts one row into a named SQL Server Compact table through five methods that differ only in
' how many values they accept, from 25 through 29. Each call disposes the command left in the
' shared comando field, builds a new one on connessione, binds its arguments by name as @PARAM_1
' up to @PARAM_N, swaps in an insert statement built from the caller's table and column text, and
' runs it. The caller must pick the method whose count matches the number of columns it lists, and
' connessione must be open before any of them runs the insert.
Imports System.Data.SqlServerCe


Partial Public Class DATABASE


    ''' <summary>
    ''' nomeelencocolonne is pasted verbatim between the parentheses of the insert, so it must be a
    ''' comma-separated list of exactly 25 columns of nometabella, in the same order as the values
    ''' passed. Example: with table T and list "a, b, c, ..." the third name, c, receives PARAM_3. A
    ''' list of 24 or 26 names makes the column count and the value count differ, and the database
    ''' rejects the statement when it runs.
    ''' </summary>
    Public Sub Inserisci_25(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, _
                            ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object)

        '<creazione del comando>

        Dim sqlQuery As String = "select * from " & nometabella & ""

        ' A fresh command per call starts with an empty Parameters collection. Reusing the old one
        ' would make the AddWithValue calls below add a second @PARAM_1 and so on. Disposing first
        ' releases the command left by the previous insert, whichever Inserisci method made it.
        If comando IsNot Nothing Then comando.Dispose()
        ' The select text only seeds the constructor, which binds the command to connessione.
        ' CommandText is overwritten before execution, so this select is never run.
        comando = New SqlCeCommand(sqlQuery, connessione)

        '</creazione del comando>


        Dim nomequery As String ' rappresenta il testo del comando


        '<inserimento mediante comando al database {per la singola tabella}>
        nomequery = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25)"

        ' Each value is bound by name to the matching placeholder in nomequery. AddWithValue
        ' infers the parameter type from the runtime type of the Object passed, so the argument's
        ' type, not the column definition, decides how the value is sent.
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
        ' This is the last binding. The 25 names here must stay in step with the 25 placeholders
        ' in nomequery, because a placeholder with no parameter leaves the statement unable to
        ' run.
        comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)


        ' Parameters belong to the command, not to its text, so setting the text after adding them
        ' is fine. What runs is the insert, with its placeholders filled from the collection built
        ' above.
        comando.CommandText = nomequery
        ' Runs the insert on connessione, which must already be open. The affected-row count it
        ' returns is discarded, so the only sign of success is the absence of an exception. A
        ' database error propagates to the caller and leaves comando assigned until the next call
        ' disposes it.
        comando.ExecuteNonQuery()
        '</inserimento mediante comando al database {per la singola tabella}>

    End Sub



    ''' <summary>
    ''' Same contract as Inserisci_25 with one more value. The column list must name 26 columns,
    ''' matched in order to PARAM_1 through PARAM_26.
    ''' </summary>
    Public Sub Inserisci_26(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, _
                            ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object)

        '<creazione del comando>

        Dim sqlQuery As String = "select * from " & nometabella & ""

        ' Disposing and recreating stops the previous call's parameter entries from being carried
        ' into this insert.
        If comando IsNot Nothing Then comando.Dispose()
        ' Only the connection matters from this constructor. The select text is replaced before
        ' anything executes.
        comando = New SqlCeCommand(sqlQuery, connessione)

        '</creazione del comando>


        Dim nomequery As String ' rappresenta il testo del comando


        '<inserimento mediante comando al database {per la singola tabella}>
        nomequery = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26)"

        ' Each @PARAM_k name appears once here and once in nomequery. Adding or removing a value
        ' means changing the signature, the values clause and this list together.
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
        ' This twenty-sixth value pairs with the last name in nomeelencocolonne.
        comando.Parameters.AddWithValue("@PARAM_26", PARAM_26)


        comando.CommandText = nomequery
        ' Executes against the shared connection. As in each method here, the command stays in
        ' comando afterwards instead of being disposed at the end.
        comando.ExecuteNonQuery()
        '</inserimento mediante comando al database {per la singola tabella}>

    End Sub


    ''' <summary>
    ''' Version for 27 values. Use it when nomeelencocolonne names exactly 27 columns; PARAM_k fills
    ''' the k-th of them.
    ''' </summary>
    Public Sub Inserisci_27(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, _
                            ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object)

        '<creazione del comando>

        Dim sqlQuery As String = "select * from " & nometabella & ""

        ' A new command per call keeps the 27 bindings below from piling onto entries left in the
        ' old Parameters collection.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(sqlQuery, connessione)

        '</creazione del comando>


        Dim nomequery As String ' rappresenta il testo del comando


        '<inserimento mediante comando al database {per la singola tabella}>
        nomequery = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27)"

        ' All 27 bindings must be in place before ExecuteNonQuery, since the statement text refers
        ' to every placeholder from @PARAM_1 to @PARAM_27.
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
        ' PARAM_27 feeds the final column of the list. A trailing comma or a missing name in
        ' nomeelencocolonne breaks this pairing.
        comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)


        ' The insert text replaces the placeholder select on the same command object, keeping both
        ' its connection and its filled parameter collection.
        comando.CommandText = nomequery
        ' The returned row count is ignored. Failures surface only as exceptions thrown to the
        ' caller.
        comando.ExecuteNonQuery()
        '</inserimento mediante comando al database {per la singola tabella}>

    End Sub


    ''' <summary>
    ''' Version for 28 values, with the same positional rule: the k-th name in nomeelencocolonne
    ''' receives PARAM_k, for k from 1 to 28.
    ''' </summary>
    Public Sub Inserisci_28(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, _
                            ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object)

        '<creazione del comando>

        Dim sqlQuery As String = "select * from " & nometabella & ""

        ' Releases the command stored by the previous insert before this call replaces it in the
        ' comando field.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(sqlQuery, connessione)

        '</creazione del comando>


        Dim nomequery As String ' rappresenta il testo del comando


        '<inserimento mediante comando al database {per la singola tabella}>
        nomequery = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28)"

        ' The bindings run in ascending order to mirror the values clause, so PARAM_1 lands in the
        ' first listed column.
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
        ' The twenty-eighth binding closes the set. Its count must equal the number of
        ' placeholders in nomequery and of names in the column list.
        comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)


        ' Only now does the command hold the insert text. Before this line it still carries the
        ' select used to construct it.
        comando.CommandText = nomequery
        ' Needs an open connessione. After a successful run one row of nometabella holds these 28
        ' values, and comando stays alive for the next call to dispose.
        comando.ExecuteNonQuery()
        '</inserimento mediante comando al database {per la singola tabella}>

    End Sub


    ''' <summary>
    ''' Version for 29 values, the largest here. Callers with 29 columns pass a list of exactly 29
    ''' names, and PARAM_29 fills the last of them.
    ''' </summary>
    Public Sub Inserisci_29(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, _
                            ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object)

        '<creazione del comando>

        Dim sqlQuery As String = "select * from " & nometabella & ""

        ' The field comando is shared by all five methods, so each one frees whatever the previous
        ' insert left there before building its own.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(sqlQuery, connessione)

        '</creazione del comando>


        Dim nomequery As String ' rappresenta il testo del comando


        '<inserimento mediante comando al database {per la singola tabella}>
        nomequery = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29)"

        ' Values can be any Object. Each is sent with the type AddWithValue infers from it, and
        ' the column must be able to accept that type.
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
        ' The final binding. Together with the 28 above, it must match the 29 placeholders written
        ' into nomequery.
        comando.Parameters.AddWithValue("@PARAM_29", PARAM_29)


        ' Swaps in the insert so the execute below runs it instead of the select used at
        ' construction.
        comando.CommandText = nomequery
        ' Executes the single-row insert. Exceptions propagate unchanged, and the command is left
        ' in comando for the next Inserisci call to dispose.
        comando.ExecuteNonQuery()
        '</inserimento mediante comando al database {per la singola tabella}>

    End Sub



End Class
