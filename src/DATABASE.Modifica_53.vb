' Overwrites up to 53 columns of one or more rows in a SQL Server Compact table through the
' class's shared command and connection. Column names and the table name are spliced into the SQL
' text, while every new value and the key value travel as named parameters. The shared command is
' disposed and rebuilt on each call, its parameters are filled, its text is switched to the
' UPDATE, and only then is it executed. Failures are shown to the user and rethrown, so callers
' still see them.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE

    ''' <summary>
    ''' Each nomecolonnaN is paired with PARAM_N, and the row filter is nomecolonna_where equal to
    ''' nomeoggetto_uguaglianza. All 53 pairs are always written, so a caller with fewer columns
    ''' cannot use this overload as it stands. The connection behind connessione must already be
    ''' open, because ExecuteNonQuery needs an open connection.
    ''' </summary>
    Public Sub modifica_53(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            ' This SELECT text is never run: the command is created with it and its CommandText is
            ' replaced by the UPDATE text just before execution.
            Dim istruzione_comando As String = "select * from " & nometabella & ""
            ' The previous command held in the shared field is released first, so repeated calls
            ' do not pile up undisposed commands.
            If comando IsNot Nothing Then comando.Dispose()
            ' A fresh command starts with an empty Parameters collection, so the @PARAM names
            ' added below cannot clash with parameters left over from an earlier call.
            comando = New SqlCeCommand(istruzione_comando, connessione)
            Dim tmp As String
            ' The names are joined as plain text with no quoting or brackets, so each must already
            ' be a valid identifier for this table. For example, table T with columns A, B, …, and
            ' key K gives "update T set A = @PARAM_1,B = @PARAM_2, … where K = @PARAM_WHERE".
            ' Every row whose key column equals the value is updated, not just the first.
            tmp = "update " & nometabella & " set " & nomecolonna1 & " = " & "@PARAM_1," & nomecolonna2 & " = " & "@PARAM_2," & nomecolonna3 & " = " & "@PARAM_3," & nomecolonna4 & " = " & "@PARAM_4," & nomecolonna5 & " = " & "@PARAM_5," & nomecolonna6 & " = " & "@PARAM_6," & nomecolonna7 & " = " & "@PARAM_7," & nomecolonna8 & " = " & "@PARAM_8," & nomecolonna9 & " = " & "@PARAM_9," & nomecolonna10 & " = " & "@PARAM_10," & nomecolonna11 & " = " & "@PARAM_11," & nomecolonna12 & " = " & "@PARAM_12," & nomecolonna13 & " = " & "@PARAM_13," & nomecolonna14 & " = " & "@PARAM_14," & nomecolonna15 & " = " & "@PARAM_15," & nomecolonna16 & " = " & "@PARAM_16," & nomecolonna17 & " = " & "@PARAM_17," & nomecolonna18 & " = " & "@PARAM_18," & nomecolonna19 & " = " & "@PARAM_19," & nomecolonna20 & " = " & "@PARAM_20," & nomecolonna21 & " = " & "@PARAM_21," & nomecolonna22 & " = " & "@PARAM_22," & nomecolonna23 & " = " & "@PARAM_23," & nomecolonna24 & " = " & "@PARAM_24," & nomecolonna25 & " = " & "@PARAM_25," & nomecolonna26 & " = " & "@PARAM_26," & nomecolonna27 & " = " & "@PARAM_27," & nomecolonna28 & " = " & "@PARAM_28," & nomecolonna29 & " = " & "@PARAM_29," & nomecolonna30 & " = " & "@PARAM_30," & nomecolonna31 & " = " & "@PARAM_31," & nomecolonna32 & " = " & "@PARAM_32," & nomecolonna33 & " = " & "@PARAM_33," & nomecolonna34 & " = " & "@PARAM_34," & nomecolonna35 & " = " & "@PARAM_35," & nomecolonna36 & " = " & "@PARAM_36," & nomecolonna37 & " = " & "@PARAM_37," & nomecolonna38 & " = " & "@PARAM_38," & nomecolonna39 & " = " & "@PARAM_39," & nomecolonna40 & " = " & "@PARAM_40," & nomecolonna41 & " = " & "@PARAM_41," & nomecolonna42 & " = " & "@PARAM_42," & nomecolonna43 & " = " & "@PARAM_43," & nomecolonna44 & " = " & "@PARAM_44," & nomecolonna45 & " = " & "@PARAM_45," & nomecolonna46 & " = " & "@PARAM_46," & nomecolonna47 & " = " & "@PARAM_47," & nomecolonna48 & " = " & "@PARAM_48," & nomecolonna49 & " = " & "@PARAM_49," & nomecolonna50 & " = " & "@PARAM_50," & nomecolonna51 & " = " & "@PARAM_51," & nomecolonna52 & " = " & "@PARAM_52," & nomecolonna53 & " = " & "@PARAM_53" & " where " & nomecolonna_where & " = " & "@PARAM_WHERE" & ""
            ' Values are bound by name, so each placeholder in the text above must have a matching
            ' AddWithValue with exactly the same name. AddWithValue infers the column type from
            ' the runtime type of the Object passed in.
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
            ' The key value is bound last under its own name, separate from the 53 SET values, so
            ' its column may also appear among the updated columns without a name clash.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' Changing CommandText keeps the parameters already attached, which is why they can be
            ' added before the real statement text is set.
            comando.CommandText = tmp
            ' The affected-row count is discarded, so a key that matches no row completes silently
            ' with nothing changed.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' Every failure, including a closed connection or a bad column name, ends here. The user
            ' sees the full exception text, stack trace included, and the exception then reaches
            ' the caller.
            MsgBox(ex.ToString)
            ' A bare Throw rethrows the same exception with its original stack trace after the
            ' message box is closed.
            Throw
        End Try
    End Sub
End Class
