Imports System.Xml.Serialization
Imports System.Data.SqlServerCe


Partial Public Class DATABASE


#Region "Da Studiare"

    ''' <summary>
    ''' Inserts one row, binding 48 values. nomeelencocolonne must name exactly 48 columns,
    ''' separated by commas, in the same order as PARAM_1 to PARAM_48. The first listed column
    ''' receives PARAM_1 and the last receives PARAM_48. If the counts differ, the database rejects
    ''' the statement. Nothing is caught here, so any failure reaches the caller.
    ''' </summary>
    Public Sub Inserisci_48(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object)
        ' nometabella is joined in exactly as given, and the trailing & "" adds nothing. With the
        ' VB & operator a Nothing table name becomes an empty string instead of throwing here, so
        ' a missing name only shows up when the insert statement runs.
        Dim selectquery As String = "select * from " & nometabella & ""
        ' A new command per call means the parameter collection starts empty. The names @PARAM_1
        ' and onward therefore never clash with values left over from an earlier call.
        If comando IsNot Nothing Then comando.Dispose()
        ' The new command is tied to the class's shared connessione field, which this method
        ' neither opens nor closes, so the caller controls its state. After return the field still
        ' holds this insert's command with its 48 parameters.
        Me.comando = New SqlCeCommand(selectquery, Me.connessione)
        ' Table and column names cannot be bound as parameters, so they are written into the text
        ' as given, and the caller decides their exact spelling. Only the values travel as
        ' parameters. Each @PARAM_n here needs a matching AddWithValue name below.
        Dim insertquery As String = "insert into " & nometabella & " (" & nomeelencocolonne & ")" & " values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48)"
        ' AddWithValue takes the parameter type from the runtime type of each value. A .NET value
        ' whose type differs from the column type is converted by the provider or rejected at
        ' execution. To store NULL, pass DBNull.Value.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' Each argument goes in under the name carrying its own number, so the Nth argument always
        ' feeds @PARAM_N and, through the placeholder order, the Nth column of nomeelencocolonne.
        ' With a list of "X, Y, Z, …", PARAM_2 lands in Y.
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
        ' A name string that drifts from its argument raises no error. If @PARAM_15 were paired
        ' with PARAM_16, both placeholders would still receive values, but the wrong ones, so
        ' edits here must be checked against the argument number.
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
        ' Value types such as Integer or Date arrive boxed in the Object parameters. AddWithValue
        ' reads the runtime type from the box, so an Integer 0 and a Long 0 produce parameters of
        ' different types.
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
        ' This is the 48th and last binding, so the collection now holds exactly 48 entries, one
        ' per placeholder in insertquery. The 48 in the method name, the placeholder list and
        ' these calls must all agree.
        comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
        ' The statement text is set last, after all 48 parameters are attached. Execution uses
        ' whatever text the command holds at this point.
        Me.comando.CommandText = insertquery
        ' The return value, the count of affected rows, is discarded. A successful call inserts
        ' one row, and a constraint violation surfaces as an exception from this line.
        Me.comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same contract as Inserisci_48, with 49 columns in nomeelencocolonne matched to PARAM_1
    ''' through PARAM_49 in order. The three Inserisci_ methods differ only in this count, so a
    ''' change to one belongs in all three.
    ''' </summary>
    Public Sub Inserisci_49(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object)
        ' This method begins with the same select text, Dispose and new-command sequence as
        ' Inserisci_48, so the 49-value insert also starts with an empty parameter collection.
        Dim selectquery As String = "select * from " & nometabella & ""
        ' comando is one field shared by every Inserisci_ method, so this disposes whichever
        ' command ran last, which may come from an insert of a different size. On the first call
        ' the field is Nothing and the Dispose is skipped. Because each call replaces the field,
        ' calls on one instance must not overlap.
        If comando IsNot Nothing Then comando.Dispose()
        ' Me.comando and comando name the same field, so the Parameters calls below, written
        ' without Me, fill this new command.
        Me.comando = New SqlCeCommand(selectquery, Me.connessione)
        ' The placeholder list must stay in step with the 49 AddWithValue calls. A missing name
        ' leaves a placeholder unbound, and the command fails at execution.
        Dim insertquery As String = "insert into " & nometabella & " (" & nomeelencocolonne & ")" & " values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49)"
        ' With 49 names in nomeelencocolonne, PARAM_1 fills the first name and PARAM_49 the
        ' forty-ninth. Passing that same 49-name list to Inserisci_48 would pair 49 columns with
        ' 48 values, and the database would reject the statement.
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
        ' The name literal and the variable must carry the same number. The compiler checks only
        ' that the variable exists, not that the string matches it.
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
        ' This is the last of 49 bindings. After it, the size of the collection equals the number
        ' of placeholders in insertquery.
        comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
        ' Only the text changes here. The command keeps the shared connessione it received in its
        ' constructor.
        Me.comando.CommandText = insertquery
        ' If this throws, the row is not written, and comando keeps the failed command and its 49
        ' parameters until the next Inserisci_ call disposes it.
        Me.comando.ExecuteNonQuery()
    End Sub

    ''' <summary>
    ''' Same contract as Inserisci_48, with 50 columns in nomeelencocolonne matched to PARAM_1
    ''' through PARAM_50 in order. For example, a list of "A, B, C, …" puts PARAM_1 into A, PARAM_2
    ''' into B and PARAM_3 into C.
    ''' </summary>
    Public Sub Inserisci_50(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object)
        ' At 50 values this is the widest insert in the class. Its body differs from Inserisci_49
        ' only by the extra argument, placeholder and binding.
        Dim selectquery As String = "select * from " & nometabella & ""
        ' Disposing the previous command before the field is overwritten releases it at once.
        ' Without this step each replaced command would be left for the garbage collector, since
        ' nothing here keeps a reference to it.
        If comando IsNot Nothing Then comando.Dispose()
        ' The fresh command starts with zero parameters, and the 50 AddWithValue calls below bring
        ' it to exactly 50.
        Me.comando = New SqlCeCommand(selectquery, Me.connessione)
        ' The placeholder list must stay in step with the 50 AddWithValue calls. A missing name
        ' leaves a placeholder unbound, and the command fails at execution.
        Dim insertquery As String = "insert into " & nometabella & " (" & nomeelencocolonne & ")" & " values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50)"
        ' All 50 arguments are required, with no optional defaults. A caller with fewer values
        ' uses the smaller Inserisci_ method whose count matches its column list.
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
        ' Adding one name twice, for example @PARAM_18 in place of @PARAM_19, would give one
        ' placeholder two entries and leave another with none. Keeping exactly one call per number
        ' avoids that.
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
        ' Only the numbers link arguments to columns. The caller's 28th argument always ends up in
        ' the 28th listed column, whatever that column is called.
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
        ' The 50th binding completes the set. The count here, the placeholder count and the number
        ' of names in the column list must all be equal.
        comando.Parameters.AddWithValue("@PARAM_50", PARAM_50)
        ' Until this line the command text is still the select built above, so running the command
        ' any earlier would execute that select instead of the insert.
        Me.comando.CommandText = insertquery
        ' If this throws, the row is not inserted and comando keeps this command until the next
        ' call to any Inserisci_ method disposes it.
        Me.comando.ExecuteNonQuery()
    End Sub

#End Region

End Class
