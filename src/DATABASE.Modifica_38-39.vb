' Both methods write one UPDATE statement to a SQL Server Compact database through the class's
' shared command and connection members, setting 38 or 39 columns of the rows whose key column
' equals a given value. Each call throws away the previous shared command and builds a new one on
' the same connection. It then binds every value as a named parameter, swaps in the UPDATE text
' and runs it. Table and column names are spliced into the SQL text, and the values travel only as
' parameters. The connection has to be open before either method is called, and any error is shown
' in a message box and then thrown again.
Imports System
Imports System.Data.SqlClient
Imports System.Data.SqlServerCe
Imports System.Security.Cryptography


Partial Public Class DATABASE


    'variabili globali:

#Region "SUB/FUNZ DATABASE"


    ''' <summary>
    ''' The arguments come in pairs: column name i goes with PARAM_i, and the pair becomes one
    ''' "column = value" assignment. The last two arguments choose the rows: the name of the column
    ''' to compare and the value it must equal. All 38 pairs are required and are always written, so
    ''' a caller with fewer columns needs another overload. The method returns nothing.
    ''' </summary>
    Public Sub modifica_38(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim stringasql As String


            stringasql = "select * from " & nometabella & ""
            ' The command is a class member that other methods also use. Disposing it and making a
            ' new one gives each call an empty parameter collection, so no values from an earlier
            ' call are carried into this statement.
            If comando IsNot Nothing Then comando.Dispose()
            ' The command is tied to the shared connection here. Its SELECT text is never run,
            ' because CommandText is replaced with the UPDATE text just before execution.
            comando = New SqlCeCommand(stringasql, connessione)


            Dim stringasql2 As String

            ' Example with table "T", columns "a" and "b" as the first two, and key column "id":
            ' the text starts "update T set a = @PARAM_1,b = @PARAM_2," and ends "...= @PARAM_38
            ' where id = @PARAM_WHERE". Each pair adds a comma, except the last one, which leads
            ' straight into " where ". Names go into the text exactly as given, so a name with
            ' spaces or a reserved word must already carry brackets when it arrives.
            stringasql2 = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38 where " & nomecolonna_where & " = @PARAM_WHERE"
            ' AddWithValue takes the parameter type from the runtime type of each value. Each
            ' value must therefore already have a type the target column accepts, for example a
            ' Date for a datetime column rather than a string.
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
            ' The key value is bound the same way as the new values. Every row whose key column
            ' equals it is updated, not only the first.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' Setting the text after the parameters are added is allowed, because the parameter
            ' collection belongs to the command and stays attached when the text changes.
            comando.CommandText = stringasql2
            ' The count of affected rows is discarded. If no row matches the key, the call still
            ' finishes without any error or sign, and the caller cannot tell that nothing changed.
            comando.ExecuteNonQuery()


        Catch ex As Exception

            ' Every error ends here, including a closed connection, a wrong name or a type
            ' mismatch. After the message the error is passed on to the caller.
            MsgBox(ex.ToString)
            ' A bare Throw passes on the same exception with its original stack trace, so the
            ' caller sees where inside the provider it failed.
            Throw

        End Try
    End Sub


    ''' <summary>
    ''' This works the same way as modifica_38, with one more column/value pair (nomecolonna39 and
    ''' PARAM_39) before the key arguments. Both methods share the same command member, so they must
    ''' not run at the same time on different threads.
    ''' </summary>
    Public Sub modifica_39(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim stringasql As String


            stringasql = "select * from " & nometabella & ""
            ' As in modifica_38, the previous command is disposed so this UPDATE starts with no
            ' parameters left over from an earlier call.
            If comando IsNot Nothing Then comando.Dispose()
            ' The SELECT text is only a placeholder for creating the command. It is overwritten
            ' before anything runs.
            comando = New SqlCeCommand(stringasql, connessione)


            Dim stringasql2 As String

            ' This is the same pattern as in modifica_38, but the 38th assignment now ends with a
            ' comma and "nomecolonna39 = @PARAM_39" comes just before " where ". With 39 columns
            ' the statement carries 40 parameters, including @PARAM_WHERE.
            stringasql2 = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39 where " & nomecolonna_where & " = @PARAM_WHERE"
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
            ' The 39th value is the only binding that modifica_38 does not have. Its name has to
            ' match the @PARAM_39 placeholder in the text exactly.
            comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.CommandText = stringasql2
            ' As before, if no row matches the key, nothing is reported. A failure such as an
            ' unknown column or a value the column cannot convert leads to the Catch.
            comando.ExecuteNonQuery()


        Catch ex As Exception

            ' Every error ends here. After the message the error is passed on to the caller.
            MsgBox(ex.ToString)
            ' The exception is thrown again after the message box, so a caller that wraps several
            ' updates can still stop or roll back its own work.
            Throw

        End Try
    End Sub


#End Region

End Class
