' Inserts one row into a named table of a SQL Server Compact database through three fixed-size
' variants that take 45, 46 or 47 values. Each variant runs the same steps in order. It disposes
' the command held in the shared comando field, creates a fresh SqlCeCommand on the shared
' connessione connection, builds an INSERT whose values are the placeholders @PARAM_1 through
' @PARAM_N, binds each argument to its placeholder by name, and executes. The caller supplies the
' table name and a comma-separated column list whose length and order must match the values. After
' a call, comando keeps referring to the command just executed until the next call replaces it.
Imports System.Data.SqlServerCe
Imports System.String

Partial Public Class DATABASE
    ''' <summary>
    ''' Precondition: nomeelencocolonne names exactly 45 columns, separated by commas, in the order
    ''' PARAM_1 to PARAM_45 should fill them. With "Id, Nome, ..." the first value goes into Id and
    ''' the second into Nome. A list of 44 or 46 names makes the column and value counts disagree,
    ''' and the engine rejects the statement at ExecuteNonQuery. Nothing is returned, and nothing
    ''' here catches errors, so failures reach the caller as provider exceptions.
    ''' </summary>
    Sub Inserisci_45(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object)

        Dim sql1 As String = "select * from " + (nometabella + "")
        ' Disposes the command from the previous call before the field is overwritten. Without
        ' this step, each insert would leave its predecessor's command undisposed.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection, so the same @PARAM names below
        ' can be reused on every call without clashing with values bound by an earlier insert. The
        ' command is tied to connessione, which must already be open when ExecuteNonQuery runs.
        comando = New SqlCeCommand(sql1, connessione)

        Dim SQL As String
        ' The table name and column list are placed into the text exactly as given, so they must
        ' be valid names for this database; only the values travel as parameters. Placeholder
        ' @PARAM_k pairs with the k-th column in nomeelencocolonne.
        SQL = "insert into " + nometabella + " (" + nomeelencocolonne + ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45)"

        ' AddWithValue infers the provider type from the runtime type of each Object argument.
        ' Each target column must accept the value after that inference, or the insert fails at
        ' execution.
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
        ' This name must match the last placeholder in SQL exactly. A placeholder with no bound
        ' parameter makes execution fail.
        comando.Parameters.AddWithValue("@PARAM_45", PARAM_45)


        ' The insert text is assigned only after all parameters are bound. Changing CommandText
        ' keeps the Parameters collection, so the statement that runs is the insert with all 45
        ' values attached.
        comando.CommandText = SQL
        ' Runs the insert once and discards the affected-row count it returns. A caller learns
        ' only that no exception was thrown.
        comando.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Same contract as Inserisci_45 with one more value: the column list must hold 46 names, and
    ''' PARAM_46 fills the last of them. Picking the variant whose arity matches the column count is
    ''' the caller's job, since nothing here counts the names.
    ''' </summary>
    Sub Inserisci_46(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object)

        Dim sql1 As String = "select * from " + (nometabella + "")
        ' Same release of the prior command as in the other variants. Whichever variant ran last,
        ' its command is the one disposed here.
        If comando IsNot Nothing Then comando.Dispose()
        ' Rebinding to connessione on every call means all three variants share one connection.
        ' Inserts made through them therefore run on the same connection in call order.
        comando = New SqlCeCommand(sql1, connessione)

        Dim SQL As String
        ' Forty-six placeholders, numbered from 1 without gaps. For example, a 46-name column list
        ' "A, B, ..., Z46" pairs A with @PARAM_1 and Z46 with @PARAM_46.
        SQL = "insert into " + nometabella + " (" + nomeelencocolonne + ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46)"

        ' Binding is by name, not by position in the collection, so the order of these calls does
        ' not change which column a value lands in. Only the numbering in the placeholder list
        ' does that.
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
        ' The extra parameter that distinguishes this variant from Inserisci_45. Dropping it would
        ' leave @PARAM_46 in the text with no value.
        comando.Parameters.AddWithValue("@PARAM_46", PARAM_46)

        ' Swapping in the insert text last means the command exists, is bound to the connection
        ' and holds all parameters before the statement it will run is set.
        comando.CommandText = SQL
        ' A single execution writes at most one row, because the statement has one VALUES tuple.
        ' Constraint violations, such as a duplicate key, surface here as exceptions.
        comando.ExecuteNonQuery()

    End Sub

    ''' <summary>
    ''' Forty-seven-value variant. The column list must hold 47 names, ordered to match PARAM_1
    ''' through PARAM_47. Apart from that count, behaviour is identical to the two methods above.
    ''' </summary>
    Sub Inserisci_47(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object)

        Dim sql1 As String = "select * from " + (nometabella + "")
        ' Disposal happens before the new command is created. After this line, and until the next
        ' assignment, comando still references a disposed object.
        If comando IsNot Nothing Then comando.Dispose()
        ' The fresh command gets its text again at the CommandText assignment, and that later text
        ' is the one executed.
        comando = New SqlCeCommand(sql1, connessione)

        Dim SQL As String
        ' The statement has 47 placeholders. Paired with the 2 identifier arguments, this method
        ' takes 49 parameters in total.
        SQL = "insert into " + nometabella + " (" + nomeelencocolonne + ") values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47)"

        ' Each call adds one entry. After the last one, the collection holds 47 parameters, one
        ' per placeholder.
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
        ' Final binding, covering @PARAM_47. Its value goes to the last name in nomeelencocolonne.
        comando.Parameters.AddWithValue("@PARAM_47", PARAM_47)

        ' Setting the insert text last keeps the same order of steps as the other variants, so
        ' every parameter is bound before the statement is chosen.
        comando.CommandText = SQL
        ' Executes synchronously on the shared connection and returns nothing to the caller. Any
        ' error from the engine propagates out of Inserisci_47 unchanged.
        comando.ExecuteNonQuery()

    End Sub

End Class
