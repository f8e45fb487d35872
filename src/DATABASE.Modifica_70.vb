Imports System.Data.SqlServerCe

Partial Public Class DATABASE

#Region "___________________________________________Funzioni a 70 Parametti DB Engine v. 0.83__________________________"

    ''' <summary>
    ''' Updates every row whose key column equals the given value, setting all seventy named columns
    ''' at once. There is no way to skip a column: each pair is always written into the statement,
    ''' so each nomecolonna must name a real column of nometabella.
    ''' </summary>
    Public Sub modifica_70(ByVal nometabella As String, _
                           ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, _
                           ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                           ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, _
                           ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                           ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, _
                           ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                           ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, _
                           ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                           ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, _
                           ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                           ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, _
                           ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                           ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, _
                           ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                           ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, _
                           ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                           ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, _
                           ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                           ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, _
                           ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                           ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, _
                           ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
                           ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, _
                           ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, _
                           ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, _
                           ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, _
                           ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, _
                           ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, _
                           ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, _
                           ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, _
                           ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, _
                           ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, _
                           ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, _
                           ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, _
                           ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, _
                           ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, _
                           ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, _
                           ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, _
                           ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, _
                           ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, _
                           ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, _
                           ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, _
                           ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, _
                           ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, _
                           ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, _
                           ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, _
                           ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, _
                           ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, _
                           ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, _
                           ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, _
                           ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, _
                           ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, _
                           ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, _
                           ByVal nomecolonna54 As String, ByVal PARAM_54 As Object, _
                           ByVal nomecolonna55 As String, ByVal PARAM_55 As Object, _
                           ByVal nomecolonna56 As String, ByVal PARAM_56 As Object, _
                           ByVal nomecolonna57 As String, ByVal PARAM_57 As Object, _
                           ByVal nomecolonna58 As String, ByVal PARAM_58 As Object, _
                           ByVal nomecolonna59 As String, ByVal PARAM_59 As Object, _
                           ByVal nomecolonna60 As String, ByVal PARAM_60 As Object, _
                           ByVal nomecolonna61 As String, ByVal PARAM_61 As Object, _
                           ByVal nomecolonna62 As String, ByVal PARAM_62 As Object, _
                           ByVal nomecolonna63 As String, ByVal PARAM_63 As Object, _
                           ByVal nomecolonna64 As String, ByVal PARAM_64 As Object, _
                           ByVal nomecolonna65 As String, ByVal PARAM_65 As Object, _
                           ByVal nomecolonna66 As String, ByVal PARAM_66 As Object, _
                           ByVal nomecolonna67 As String, ByVal PARAM_67 As Object, _
                           ByVal nomecolonna68 As String, ByVal PARAM_68 As Object, _
                           ByVal nomecolonna69 As String, ByVal PARAM_69 As Object, _
                           ByVal nomecolonna70 As String, ByVal PARAM_70 As Object, _
                           ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' The command is created with this select text only so that it has text when it is built.
        ' The update text replaces it before execution, so nothing is read from the table at this
        ' step.
        Dim query_select As String = "select * from " & nometabella & ""

        ' A fresh command replaces whatever the shared field held, so no parameters carry over
        ' from an earlier call. The connection must already be open when the command executes,
        ' because this method neither opens nor closes it.
        If comando IsNot Nothing Then comando.Dispose()
        ' comando is a field of DATABASE, so after this method returns it still holds the update
        ' command with all of its bound values until the next call replaces it. Calls on one
        ' instance must not run at the same time, because the second call would dispose the
        ' command the first is still using. connessione is handed to the new command as it is, so
        ' it is shared with every other command built on this instance.
        comando = New SqlCeCommand(query_select, connessione)

        ' Table and column names are pasted into the text exactly as given, while the values
        ' travel only as parameters. For example, table T, columns A and B and key K give "update
        ' T set A = @PARAM_1,B = @PARAM_2,... where K = @PARAM_WHERE". A name with a space or a
        ' reserved word therefore has to arrive already bracketed.
        Dim query_insert As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," _
               & nomecolonna2 & " = @PARAM_2," _
               & nomecolonna3 & " = @PARAM_3," _
               & nomecolonna4 & " = @PARAM_4," _
               & nomecolonna5 & " = @PARAM_5," _
               & nomecolonna6 & " = @PARAM_6," _
               & nomecolonna7 & " = @PARAM_7," _
               & nomecolonna8 & " = @PARAM_8," _
               & nomecolonna9 & " = @PARAM_9," _
               & nomecolonna10 & " = @PARAM_10," _
               & nomecolonna11 & " = @PARAM_11," _
               & nomecolonna12 & " = @PARAM_12," _
               & nomecolonna13 & " = @PARAM_13," _
               & nomecolonna14 & " = @PARAM_14," _
               & nomecolonna15 & " = @PARAM_15," _
               & nomecolonna16 & " = @PARAM_16," _
               & nomecolonna17 & " = @PARAM_17," _
               & nomecolonna18 & " = @PARAM_18," _
               & nomecolonna19 & " = @PARAM_19," _
               & nomecolonna20 & " = @PARAM_20," _
               & nomecolonna21 & " = @PARAM_21," _
               & nomecolonna22 & " = @PARAM_22," _
               & nomecolonna23 & " = @PARAM_23," _
               & nomecolonna24 & " = @PARAM_24," _
               & nomecolonna25 & " = @PARAM_25," _
                & nomecolonna26 & " = @PARAM_26," _
                & nomecolonna27 & " = @PARAM_27," _
                & nomecolonna28 & " = @PARAM_28," _
                & nomecolonna29 & " = @PARAM_29," _
               & nomecolonna30 & " = @PARAM_30," _
               & nomecolonna31 & " = @PARAM_31," _
               & nomecolonna32 & " = @PARAM_32," _
               & nomecolonna33 & " = @PARAM_33," _
               & nomecolonna34 & " = @PARAM_34," _
               & nomecolonna35 & " = @PARAM_35," _
               & nomecolonna36 & " = @PARAM_36," _
               & nomecolonna37 & " = @PARAM_37," _
               & nomecolonna38 & " = @PARAM_38," _
               & nomecolonna39 & " = @PARAM_39," _
               & nomecolonna40 & " = @PARAM_40," _
                & nomecolonna41 & " = @PARAM_41," _
                & nomecolonna42 & " = @PARAM_42," _
                & nomecolonna43 & " = @PARAM_43," _
                & nomecolonna44 & " = @PARAM_44," _
               & nomecolonna45 & " = @PARAM_45," _
               & nomecolonna46 & " = @PARAM_46," _
               & nomecolonna47 & " = @PARAM_47," _
               & nomecolonna48 & " = @PARAM_48," _
               & nomecolonna49 & " = @PARAM_49," _
               & nomecolonna50 & " = @PARAM_50," _
               & nomecolonna51 & " = @PARAM_51," _
               & nomecolonna52 & " = @PARAM_52," _
               & nomecolonna53 & " = @PARAM_53," _
               & nomecolonna54 & " = @PARAM_54," _
                & nomecolonna55 & " = @PARAM_55," _
                & nomecolonna56 & " = @PARAM_56," _
                & nomecolonna57 & " = @PARAM_57," _
                & nomecolonna58 & " = @PARAM_58," _
                & nomecolonna59 & " = @PARAM_59," _
               & nomecolonna60 & " = @PARAM_60," _
               & nomecolonna61 & " = @PARAM_61," _
               & nomecolonna62 & " = @PARAM_62," _
               & nomecolonna63 & " = @PARAM_63," _
               & nomecolonna64 & " = @PARAM_64," _
               & nomecolonna65 & " = @PARAM_65," _
               & nomecolonna66 & " = @PARAM_66," _
               & nomecolonna67 & " = @PARAM_67," _
               & nomecolonna68 & " = @PARAM_68," _
               & nomecolonna69 & " = @PARAM_69," _
               & nomecolonna70 & " = @PARAM_70" _
               & " where " & nomecolonna_where & " = @PARAM_WHERE"

        ' AddWithValue takes each parameter's type from the runtime type of the value passed. The
        ' caller should pass values of the type the column expects, or rely on the engine
        ' converting them.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' Each line pairs a literal name with the argument carrying the same number, and that
        ' number must also match the placeholder in query_insert. For example, binding "@PARAM_2"
        ' to PARAM_3 would store the third value in nomecolonna2 without any error, because both
        ' names exist in the text.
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
        ' To store NULL in one of the columns, the matching argument should be DBNull.Value, which
        ' is the value ADO.NET uses for a database null.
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
        ' A value the column cannot accept does not fail here; it fails when ExecuteNonQuery runs.
        ' The update is one statement, so in that case none of the seventy columns change on any
        ' matched row.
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
        ' Each placeholder is bound by its name, not by its position, so the order of these lines
        ' does not affect which column gets which value. The lines are kept in numeric order so
        ' that a missing or doubled number is easy to see.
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
        ' The same object may be passed for several PARAM_n arguments. Each one still gets its own
        ' parameter here, so the same value is written to every column it was given for.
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
        ' A parameter name added twice, or a placeholder left without a parameter, makes the
        ' command fail at ExecuteNonQuery. Every name from @PARAM_1 to @PARAM_70 therefore has to
        ' appear exactly once in this list.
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
        ' @PARAM_70 is the last item of the SET list, and it is the only one in query_insert
        ' without a trailing comma. To change the number of columns, three places must change
        ' together: the parameter list of the method, the SET text with its commas, and this list
        ' of AddWithValue calls.
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        ' The key is compared with "=", so under SQL comparison rules a DBNull key value matches
        ' no row and the call changes nothing.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        ' The parameters were added while the command still held the select text. Changing
        ' CommandText keeps the parameter collection, so the update runs with all seventy-one
        ' values bound. This assignment must stay ahead of ExecuteNonQuery.
        comando.CommandText = query_insert
        ' The count of affected rows is discarded, so the caller cannot tell an update from a
        ' miss. If no row has the key, nothing changes and no error is raised. If several rows
        ' share the key, all of them receive the same values. Errors from the engine are not
        ' caught here and reach the caller.
        comando.ExecuteNonQuery()

    End Sub

#End Region


End Class
