' Updates 69 columns in every row of a SQL Server Compact table whose chosen column equals a given
' value. It works through the class's shared command and connection fields. Table and column names
' are joined straight into the SQL text, while each new value and the match value are passed as
' named parameters. The shared command is disposed and rebuilt on each call, so other code holding
' the old command object sees it disposed. Nothing here opens the connection, so it must already
' be open when the update executes.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE

#Region "UPDATE ONE"
#Region "update tab 69"

    ''' <summary>
    ''' The Nth nomecolonna is assigned the Nth PARAM, so order matters: swapping two names without
    ''' swapping their values writes each value into the wrong column. All 69 pairs are always
    ''' written and none can be left out. Every name must be a real column of nometabella, or the
    ''' generated text fails and execution throws. nomecolonna_where names the single column
    ''' compared for equality with nomeoggetto_uguaglianza.
    ''' </summary>
    Public Sub modifica_69(ByVal nometabella As String, _
ByVal nomecolonna1 As String, _
ByVal PARAM_1 As Object, _
ByVal nomecolonna2 As String, _
ByVal PARAM_2 As Object, _
ByVal nomecolonna3 As String, _
ByVal PARAM_3 As Object, _
ByVal nomecolonna4 As String, _
ByVal PARAM_4 As Object, _
ByVal nomecolonna5 As String, _
ByVal PARAM_5 As Object, _
ByVal nomecolonna6 As String, _
ByVal PARAM_6 As Object, _
ByVal nomecolonna7 As String, _
ByVal PARAM_7 As Object, _
ByVal nomecolonna8 As String, _
ByVal PARAM_8 As Object, _
ByVal nomecolonna9 As String, _
ByVal PARAM_9 As Object, _
ByVal nomecolonna10 As String, _
ByVal PARAM_10 As Object, _
ByVal nomecolonna11 As String, _
ByVal PARAM_11 As Object, _
ByVal nomecolonna12 As String, _
ByVal PARAM_12 As Object, _
ByVal nomecolonna13 As String, _
ByVal PARAM_13 As Object, _
ByVal nomecolonna14 As String, _
ByVal PARAM_14 As Object, _
ByVal nomecolonna15 As String, _
ByVal PARAM_15 As Object, _
ByVal nomecolonna16 As String, _
ByVal PARAM_16 As Object, _
ByVal nomecolonna17 As String, _
ByVal PARAM_17 As Object, _
ByVal nomecolonna18 As String, _
ByVal PARAM_18 As Object, _
ByVal nomecolonna19 As String, _
ByVal PARAM_19 As Object, _
ByVal nomecolonna20 As String, _
ByVal PARAM_20 As Object, _
ByVal nomecolonna21 As String, _
ByVal PARAM_21 As Object, _
ByVal nomecolonna22 As String, _
ByVal PARAM_22 As Object, _
ByVal nomecolonna23 As String, _
ByVal PARAM_23 As Object, _
ByVal nomecolonna24 As String, _
ByVal PARAM_24 As Object, _
ByVal nomecolonna25 As String, _
ByVal PARAM_25 As Object, _
ByVal nomecolonna26 As String, _
ByVal PARAM_26 As Object, _
ByVal nomecolonna27 As String, _
ByVal PARAM_27 As Object, _
ByVal nomecolonna28 As String, _
ByVal PARAM_28 As Object, _
ByVal nomecolonna29 As String, _
ByVal PARAM_29 As Object, _
ByVal nomecolonna30 As String, _
ByVal PARAM_30 As Object, _
ByVal nomecolonna31 As String, _
ByVal PARAM_31 As Object, _
ByVal nomecolonna32 As String, _
ByVal PARAM_32 As Object, _
ByVal nomecolonna33 As String, _
ByVal PARAM_33 As Object, _
ByVal nomecolonna34 As String, _
ByVal PARAM_34 As Object, _
ByVal nomecolonna35 As String, _
ByVal PARAM_35 As Object, _
ByVal nomecolonna36 As String, _
ByVal PARAM_36 As Object, _
ByVal nomecolonna37 As String, _
ByVal PARAM_37 As Object, _
ByVal nomecolonna38 As String, _
ByVal PARAM_38 As Object, _
ByVal nomecolonna39 As String, _
ByVal PARAM_39 As Object, _
ByVal nomecolonna40 As String, _
ByVal PARAM_40 As Object, _
ByVal nomecolonna41 As String, _
ByVal PARAM_41 As Object, _
ByVal nomecolonna42 As String, _
ByVal PARAM_42 As Object, _
ByVal nomecolonna43 As String, _
ByVal PARAM_43 As Object, _
ByVal nomecolonna44 As String, _
ByVal PARAM_44 As Object, _
ByVal nomecolonna45 As String, _
ByVal PARAM_45 As Object, _
ByVal nomecolonna46 As String, _
ByVal PARAM_46 As Object, _
ByVal nomecolonna47 As String, _
ByVal PARAM_47 As Object, _
ByVal nomecolonna48 As String, _
ByVal PARAM_48 As Object, _
ByVal nomecolonna49 As String, _
ByVal PARAM_49 As Object, _
ByVal nomecolonna50 As String, _
ByVal PARAM_50 As Object, _
ByVal nomecolonna51 As String, _
ByVal PARAM_51 As Object, _
ByVal nomecolonna52 As String, _
ByVal PARAM_52 As Object, _
ByVal nomecolonna53 As String, _
ByVal PARAM_53 As Object, _
ByVal nomecolonna54 As String, _
ByVal PARAM_54 As Object, _
ByVal nomecolonna55 As String, _
ByVal PARAM_55 As Object, _
ByVal nomecolonna56 As String, _
ByVal PARAM_56 As Object, _
ByVal nomecolonna57 As String, _
ByVal PARAM_57 As Object, _
ByVal nomecolonna58 As String, _
ByVal PARAM_58 As Object, _
ByVal nomecolonna59 As String, _
ByVal PARAM_59 As Object, _
ByVal nomecolonna60 As String, _
ByVal PARAM_60 As Object, _
ByVal nomecolonna61 As String, _
ByVal PARAM_61 As Object, _
ByVal nomecolonna62 As String, _
ByVal PARAM_62 As Object, _
ByVal nomecolonna63 As String, _
ByVal PARAM_63 As Object, _
ByVal nomecolonna64 As String, _
ByVal PARAM_64 As Object, _
ByVal nomecolonna65 As String, _
ByVal PARAM_65 As Object, _
ByVal nomecolonna66 As String, _
ByVal PARAM_66 As Object, _
ByVal nomecolonna67 As String, _
ByVal PARAM_67 As Object, _
ByVal nomecolonna68 As String, _
ByVal PARAM_68 As Object, _
ByVal nomecolonna69 As String, _
ByVal PARAM_69 As Object, _
ByVal nomecolonna_where As String, _
ByVal nomeoggetto_uguaglianza As Object)

        Dim q As String = "select * from " & nometabella & ""

        ' Without the Nothing check, the first call would fail because the field has no command
        ' yet. Replacing the command also starts with an empty Parameters collection, so
        ' parameters from an earlier call cannot pile up or clash with the names added below.
        If comando IsNot Nothing Then comando.Dispose()
        ' The new command is tied to the shared connessione field, so the update runs on whatever
        ' connection, and any transaction set on it, the class currently holds.
        comando = New SqlCeCommand(q, connessione)

        ' z collects the update statement that will become the command text.
        Dim z As String

        ' For example, with nometabella "T", first names "A" and "B", and nomecolonna_where "ID",
        ' the text starts "update T set A = @PARAM_1,B = @PARAM_2," and ends "... = @PARAM_69
        ' where ID = @PARAM_WHERE". There is no comma before "where", and no space follows each
        ' comma. Any name containing spaces or reserved words has no brackets added here, so the
        ' caller must supply names that read correctly as written.
        z = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & _
nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & _
nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & _
nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & _
nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & _
nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & _
nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & _
nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & _
nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & _
nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & _
nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & _
nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47," & _
nomecolonna48 & " = @PARAM_48," & nomecolonna49 & " = @PARAM_49," & nomecolonna50 & " = @PARAM_50," & nomecolonna51 & " = @PARAM_51," & _
nomecolonna52 & " = @PARAM_52," & nomecolonna53 & " = @PARAM_53," & nomecolonna54 & " = @PARAM_54," & nomecolonna55 & " = @PARAM_55," & _
nomecolonna56 & " = @PARAM_56," & nomecolonna57 & " = @PARAM_57," & nomecolonna58 & " = @PARAM_58," & nomecolonna59 & " = @PARAM_59," & _
nomecolonna60 & " = @PARAM_60," & nomecolonna61 & " = @PARAM_61," & nomecolonna62 & " = @PARAM_62," & nomecolonna63 & " = @PARAM_63," & _
nomecolonna64 & " = @PARAM_64," & nomecolonna65 & " = @PARAM_65," & nomecolonna66 & " = @PARAM_66," & nomecolonna67 & " = @PARAM_67," & _
nomecolonna68 & " = @PARAM_68," & nomecolonna69 & " = @PARAM_69 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Each value is bound under the same name its placeholder uses in z. AddWithValue infers
        ' the database type from the runtime type of the Object passed, so a value's .NET type
        ' decides how it is sent. For example, a String is sent as text, and an Integer is sent as
        ' a whole number.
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
        ' The parameter names here must match the placeholders in z exactly. Renaming one in only
        ' one place leaves a placeholder without a value, and execution throws.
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
        comando.Parameters.AddWithValue("@PARAM_54", PARAM_54)
        comando.Parameters.AddWithValue("@PARAM_55", PARAM_55)
        comando.Parameters.AddWithValue("@PARAM_56", PARAM_56)
        comando.Parameters.AddWithValue("@PARAM_57", PARAM_57)
        comando.Parameters.AddWithValue("@PARAM_58", PARAM_58)
        comando.Parameters.AddWithValue("@PARAM_59", PARAM_59)
        comando.Parameters.AddWithValue("@PARAM_60", PARAM_60)
        comando.Parameters.AddWithValue("@PARAM_61", PARAM_61)
        comando.Parameters.AddWithValue("@PARAM_62", PARAM_62)
        comando.Parameters.AddWithValue("@PARAM_63", PARAM_63)
        comando.Parameters.AddWithValue("@PARAM_64", PARAM_64)
        comando.Parameters.AddWithValue("@PARAM_65", PARAM_65)
        comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
        comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
        comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
        ' PARAM_69 is the last assigned value. It pairs with nomecolonna69, which is the final
        ' column before the where clause in z.
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        ' The match value is bound last under its own name, separate from the 69 assigned values.
        ' If no row has this value in nomecolonna_where, nothing changes and no error is raised.
        ' If several rows match, all of them are updated with the same 69 values.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)

        ' The parameters added above stay attached, because they belong to the command's
        ' collection and not to its text. So setting the text after binding still sends every
        ' value with the update.
        comando.CommandText = z

        ' The count of affected rows that ExecuteNonQuery returns is discarded, so callers cannot
        ' tell zero matches from a successful update. Any database exception passes to the caller.
        ' In that case the command stays in the shared field with its text and parameters until
        ' the next call disposes it.
        comando.ExecuteNonQuery()

    End Sub

#End Region
#End Region


End Class
