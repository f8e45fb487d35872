Imports System.Data.SqlServerCe


Partial Public Class DATABASE

#Region "metodi"

    ''' <summary>
    ''' Updates every row of nometabella whose nomecolonna_where equals nomeoggetto_uguaglianza,
    ''' writing seventy-six columns in one UPDATE statement. Column n always receives PARAM_n, and
    ''' every pair is used, so all seventy-six names must be distinct, real columns of the table.
    ''' Nothing is returned. A key that matches no row changes nothing and raises no error, and if
    ''' several rows match, each of them receives the same values.
    ''' </summary>
    Public Sub modifica_76(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, ByVal nomecolonna54 As String, ByVal PARAM_54 As Object, ByVal nomecolonna55 As String, ByVal PARAM_55 As Object, ByVal nomecolonna56 As String, ByVal PARAM_56 As Object, ByVal nomecolonna57 As String, ByVal PARAM_57 As Object, ByVal nomecolonna58 As String, ByVal PARAM_58 As Object, ByVal nomecolonna59 As String, ByVal PARAM_59 As Object, ByVal nomecolonna60 As String, ByVal PARAM_60 As Object, ByVal nomecolonna61 As String, ByVal PARAM_61 As Object, ByVal nomecolonna62 As String, ByVal PARAM_62 As Object, ByVal nomecolonna63 As String, ByVal PARAM_63 As Object, ByVal nomecolonna64 As String, ByVal PARAM_64 As Object, ByVal nomecolonna65 As String, ByVal PARAM_65 As Object, ByVal nomecolonna66 As String, ByVal PARAM_66 As Object, ByVal nomecolonna67 As String, ByVal PARAM_67 As Object, ByVal nomecolonna68 As String, ByVal PARAM_68 As Object, ByVal nomecolonna69 As String, ByVal PARAM_69 As Object, ByVal nomecolonna70 As String, ByVal PARAM_70 As Object, ByVal nomecolonna71 As String, ByVal PARAM_71 As Object, ByVal nomecolonna72 As String, ByVal PARAM_72 As Object, ByVal nomecolonna73 As String, ByVal PARAM_73 As Object, ByVal nomecolonna74 As String, ByVal PARAM_74 As Object, ByVal nomecolonna75 As String, ByVal PARAM_75 As Object, ByVal nomecolonna76 As String, ByVal PARAM_76 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Every step is inside the Try, including building the command, so any failure is shown to
        ' the user and then passed on to the caller. This covers a bad column name, a value a
        ' column cannot take, or a connection that is not open.
        Try
            ' This select text is only the command's starting text. It is replaced by the update
            ' text before execution, so nothing is read from the table.
            Dim selectColonneDaTabella As String = "select * from " & nometabella & ""

            ' Comando is the same field that the other methods of DATABASE write as comando, since
            ' Visual Basic names ignore case. Replacing it with a new command gives an empty
            ' parameter collection, so the @PARAM_n names from an earlier call cannot collide with
            ' the ones added below.
            If Comando IsNot Nothing Then Comando.Dispose()
            ' The connection is used as it is and is neither opened nor closed here, so it must
            ' already be open before ExecuteNonQuery runs.
            Comando = New SqlCeCommand(selectColonneDaTabella, connessione)

            ' Table and column names are pasted into the text without quoting, so a name with a
            ' space or a reserved word must arrive already bracketed. The values travel only as
            ' parameters. For example, table T, columns A and B, and key K give "update T set A =
            ' @PARAM_1,B = @PARAM_2,… where K = @PARAM_WHERE". The comma at the end of each
            ' literal goes before the next name, and @PARAM_76 is followed by " where ".
            Dim com As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47," & nomecolonna48 & " = @PARAM_48," & nomecolonna49 & " = @PARAM_49," & nomecolonna50 & " = @PARAM_50," & nomecolonna51 & " = @PARAM_51," & nomecolonna52 & " = @PARAM_52," & nomecolonna53 & " = @PARAM_53," & nomecolonna54 & " = @PARAM_54," & nomecolonna55 & " = @PARAM_55," & nomecolonna56 & " = @PARAM_56," & nomecolonna57 & " = @PARAM_57," & nomecolonna58 & " = @PARAM_58," & nomecolonna59 & " = @PARAM_59," & nomecolonna60 & " = @PARAM_60," & nomecolonna61 & " = @PARAM_61," & nomecolonna62 & " = @PARAM_62," & nomecolonna63 & " = @PARAM_63," & nomecolonna64 & " = @PARAM_64," & nomecolonna65 & " = @PARAM_65," & nomecolonna66 & " = @PARAM_66," & nomecolonna67 & " = @PARAM_67," & nomecolonna68 & " = @PARAM_68," & nomecolonna69 & " = @PARAM_69," & nomecolonna70 & " = @PARAM_70," & nomecolonna71 & " = @PARAM_71," & nomecolonna72 & " = @PARAM_72," & nomecolonna73 & " = @PARAM_73," & nomecolonna74 & " = @PARAM_74," & nomecolonna75 & " = @PARAM_75," & nomecolonna76 & " = @PARAM_76 where " & nomecolonna_where & " = @PARAM_WHERE"

            ' Each literal name must match its placeholder in com exactly. A name that differs
            ' leaves a placeholder unbound, and the command then fails when it executes.
            ' AddWithValue takes each SQL type from the runtime type of the object passed, and
            ' DBNull.Value stores NULL.
            Comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            Comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            Comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            Comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            Comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
            Comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
            Comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
            Comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
            Comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
            Comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
            Comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
            Comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            Comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            Comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            Comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
            Comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
            Comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
            Comando.Parameters.AddWithValue("@PARAM_18", PARAM_18)
            Comando.Parameters.AddWithValue("@PARAM_19", PARAM_19)
            Comando.Parameters.AddWithValue("@PARAM_20", PARAM_20)
            Comando.Parameters.AddWithValue("@PARAM_21", PARAM_21)
            Comando.Parameters.AddWithValue("@PARAM_22", PARAM_22)
            Comando.Parameters.AddWithValue("@PARAM_23", PARAM_23)
            Comando.Parameters.AddWithValue("@PARAM_24", PARAM_24)
            Comando.Parameters.AddWithValue("@PARAM_25", PARAM_25)
            Comando.Parameters.AddWithValue("@PARAM_26", PARAM_26)
            Comando.Parameters.AddWithValue("@PARAM_27", PARAM_27)
            Comando.Parameters.AddWithValue("@PARAM_28", PARAM_28)
            Comando.Parameters.AddWithValue("@PARAM_29", PARAM_29)
            Comando.Parameters.AddWithValue("@PARAM_30", PARAM_30)
            Comando.Parameters.AddWithValue("@PARAM_31", PARAM_31)
            Comando.Parameters.AddWithValue("@PARAM_32", PARAM_32)
            Comando.Parameters.AddWithValue("@PARAM_33", PARAM_33)
            Comando.Parameters.AddWithValue("@PARAM_34", PARAM_34)
            Comando.Parameters.AddWithValue("@PARAM_35", PARAM_35)
            Comando.Parameters.AddWithValue("@PARAM_36", PARAM_36)
            Comando.Parameters.AddWithValue("@PARAM_37", PARAM_37)
            Comando.Parameters.AddWithValue("@PARAM_38", PARAM_38)
            ' Binding is by name, so if the argument number differs from the number in the name,
            ' that value lands in the wrong column and no error is raised. For example, binding
            ' "@PARAM_39" to PARAM_38 would store the thirty-eighth value in nomecolonna39.
            Comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)
            Comando.Parameters.AddWithValue("@PARAM_40", PARAM_40)
            Comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)
            Comando.Parameters.AddWithValue("@PARAM_42", PARAM_42)
            Comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
            Comando.Parameters.AddWithValue("@PARAM_44", PARAM_44)
            Comando.Parameters.AddWithValue("@PARAM_45", PARAM_45)
            Comando.Parameters.AddWithValue("@PARAM_46", PARAM_46)
            Comando.Parameters.AddWithValue("@PARAM_47", PARAM_47)
            Comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
            Comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
            Comando.Parameters.AddWithValue("@PARAM_50", PARAM_50)
            Comando.Parameters.AddWithValue("@PARAM_51", PARAM_51)
            Comando.Parameters.AddWithValue("@PARAM_52", PARAM_52)
            Comando.Parameters.AddWithValue("@PARAM_53", PARAM_53)
            Comando.Parameters.AddWithValue("@PARAM_54", PARAM_54)
            Comando.Parameters.AddWithValue("@PARAM_55", PARAM_55)
            Comando.Parameters.AddWithValue("@PARAM_56", PARAM_56)
            Comando.Parameters.AddWithValue("@PARAM_57", PARAM_57)
            Comando.Parameters.AddWithValue("@PARAM_58", PARAM_58)
            Comando.Parameters.AddWithValue("@PARAM_59", PARAM_59)
            Comando.Parameters.AddWithValue("@PARAM_60", PARAM_60)
            Comando.Parameters.AddWithValue("@PARAM_61", PARAM_61)
            Comando.Parameters.AddWithValue("@PARAM_62", PARAM_62)
            Comando.Parameters.AddWithValue("@PARAM_63", PARAM_63)
            Comando.Parameters.AddWithValue("@PARAM_64", PARAM_64)
            Comando.Parameters.AddWithValue("@PARAM_65", PARAM_65)
            Comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
            Comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
            Comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
            Comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
            Comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
            Comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
            Comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
            Comando.Parameters.AddWithValue("@PARAM_73", PARAM_73)
            Comando.Parameters.AddWithValue("@PARAM_74", PARAM_74)
            Comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
            ' @PARAM_76 is the last value in the SET list. To change the column count, the method
            ' signature, the text of com and this list must all be changed together.
            Comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
            ' The key is compared with "=", so a DBNull key matches no row and the call changes
            ' nothing. The key's runtime type must also be comparable with the type of the
            ' nomecolonna_where column.
            Comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

            ' Changing CommandText keeps the parameter collection, so all seventy-seven bound
            ' values apply to the update text. This assignment must come before ExecuteNonQuery,
            ' or the select text would run instead.
            Comando.CommandText = com

            ' The number of affected rows is discarded, so the caller cannot tell an update from a
            ' miss. Because the update is one statement, a failure leaves every matched row
            ' unchanged.
            Comando.ExecuteNonQuery()

        Catch ex As Exception
            ' The full exception text, including the stack trace, appears in a modal box. The
            ' method waits here until the user closes the box.
            MsgBox(ex.ToString)
            ' A bare Throw passes on the original exception with its stack trace, so the caller
            ' still has to handle the failure after the message has been shown.
            Throw
        End Try
    End Sub

    
#End Region

End Class
