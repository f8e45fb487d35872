' Inserts one row into a named table of a SQL Server Compact database. Three methods do this, and
' they differ only in how many values they take: 39, 40 or 41. Each builds an INSERT statement
' from a caller-supplied column list and positional placeholders @PARAM_1 to @PARAM_n, binds each
' argument to its placeholder, and runs the statement on connessione. All three share the
' class-level comando field: they dispose whatever command it held, put a fresh one in its place,
' and leave that command assigned after returning. connessione must be open before any of them is
' called, since ExecuteNonQuery runs straight away.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

#Region "FUNZIONI PER INSERIRE DATI NEL DATABASE"
    Public Sub Inserisci_39(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object)

        ' This select text only seeds the new command; it is replaced by the insert text before
        ' execution, so it is not what gets run.
        Dim SQL As String = "select * from " & nometabella & ""

        ' Disposes the command left over from the previous insert by any of the three methods
        ' before the field is overwritten; when the field is Nothing the step is skipped.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection, so values bound in an earlier
        ' call do not accumulate alongside the ones bound here.
        comando = New SqlCeCommand(SQL, connessione)


        ' Values travel as parameters, so quotes or commas inside them do not change the statement
        ' text; nometabella and nomeelencocolonne are concatenated as they are and must therefore
        ' already be valid SQL names.
        Dim testoComando As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39)"

        ' Each name must match its placeholder exactly, including the @ prefix; AddWithValue
        ' infers the SQL type from the runtime type of the argument, so an Integer argument is
        ' sent as an integer and a String as text.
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
        ' Binding happens before CommandText is set; the order does not matter, as placeholders
        ' are matched against Parameters only at execution.
        comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)

        ' Swaps the select text for the insert statement; from here the command is ready to run
        ' with its 39 bound values.
        comando.CommandText = testoComando

        ' Runs the insert and discards the affected-row count; any database error, such as a wrong
        ' column count, an unknown table or a type mismatch, propagates to the caller, and comando
        ' stays assigned with this call's parameters until the next insert disposes it.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same steps as Inserisci_39 with a 40th value: nomeelencocolonne must list 40 columns, the
    ''' last one receiving PARAM_40.
    ''' </summary>
    Public Sub Inserisci_40(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object)

        Dim SQL As String = "select * from " & nometabella & ""

        ' The disposal here also covers a command created by Inserisci_39 or Inserisci_41, since
        ' all three share the one comando field.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(SQL, connessione)


        ' The placeholders run from @PARAM_1 to @PARAM_40; adding or removing a column means
        ' changing this text, the parameter list and the bindings together, or the counts fall out
        ' of step.
        Dim testoComando As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40)"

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
        ' Last binding; with 40 placeholders and 40 parameters, each placeholder has exactly one
        ' value.
        comando.Parameters.AddWithValue("@PARAM_40", PARAM_40)

        comando.CommandText = testoComando

        ' Executes on connessione, which must already be open; the method returns nothing, so
        ' callers learn of a failure only through an exception.
        comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Widest of the three, taking 41 values; nomeelencocolonne must list 41 columns, with the 41st
    ''' column receiving PARAM_41.
    ''' </summary>
    Public Sub Inserisci_41(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object)

        Dim SQL As String = "select * from " & nometabella & ""

        ' Same dispose-and-replace step as in the other two methods; any reference to comando
        ' taken before this line now points to a disposed command.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(SQL, connessione)


        ' For 41 values the text ends with @PARAM_41; for example, a list "C1, ..., C41" pairs C41
        ' with @PARAM_41.
        Dim testoComando As String = "insert into " & nometabella & " (" & nomeelencocolonne & ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41)"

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
        ' Binds the final value; values passed in a different order than nomeelencocolonne land in
        ' the wrong columns, with an error only if their types are incompatible.
        comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)

        comando.CommandText = testoComando

        ' Runs the 41-value insert; the same error propagation and leftover-command behaviour as
        ' in Inserisci_39 apply.
        comando.ExecuteNonQuery()
    End Sub

#End Region

End Class
