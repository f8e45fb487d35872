' Updates rows of a SQL Server Compact table through the shared command field comando and the
' connection connessione. modifica_1 to modifica_11 set that many columns on the rows where one
' column equals a given value, while modifica_tutto, modifica_1v and modifica_1_senza_where set
' one column in every row. Each method disposes the command left in comando by the previous call
' and builds a new one on connessione. It then joins the table and column names into UPDATE text,
' binds each value as a named parameter and runs the statement with ExecuteNonQuery. The command
' stays in comando after the call until the next call disposes it.
Imports System.Data.SqlServerCe

Partial Public Class DATABASE


    ''' <summary>
    ''' Sets nomecolonna1 to PARAM_1 in every row of nometabella, because the statement has no WHERE
    ''' clause. An empty table is left as it is and raises no error. There is no Try block here, but
    ''' an exception from ExecuteNonQuery still reaches the caller.
    ''' </summary>
    Public Sub modifica_tutto(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object)
        'qui non si mette la WHERE
        Dim squery As String = "select * from " + nometabella + ""
        ' The field holds the command from the last call of any of these methods. It must be
        ' disposed before the field is reassigned, because after that line the reference to the
        ' old command is gone.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection. Reusing the old command would
        ' leave its @PARAM_1 in place, and the line below would add a second parameter with the
        ' same name.
        comando = New SqlCeCommand(squery, connessione)
        ' For example, modifica_tutto("T", "A", True) gives the text "update T set A = @PARAM_1".
        ' Table and column names are pasted in as written, so a name with a space or a reserved
        ' word must be passed already in square brackets, such as "[Order]".
        Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1"
        ' AddWithValue takes the parameter type from the runtime type of PARAM_1. The value is
        ' sent to the database apart from the text, so quotes inside a string value need no
        ' escaping.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' Setting CommandText replaces the text the command was created with, but the parameters
        ' added above stay on the command. Only the UPDATE statement runs.
        comando.CommandText = sql
        ' ExecuteNonQuery returns the number of rows changed, and this method discards it. A
        ' caller cannot learn from this method how many rows were updated.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Sets one column on the rows where nomecolonna_where equals nomeoggetto_uguaglianza. Under
    ''' SQL comparison rules, = never matches a NULL column value, so rows holding NULL in the WHERE
    ''' column are not updated.
    ''' </summary>
    Public Sub modifica_1(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Any exception inside the Try, such as a closed connection or an unknown column name, is
        ' rethrown from the Catch, so the caller can tell that no row changed.
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' For example, modifica_1("T", "A", 3, "ID", 7) gives the text "update T set A =
            ' @PARAM_1 where ID = @PARAM_WHERE", with 3 and 7 bound to the two parameters.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.CommandText = sql
            ' If no row matches the WHERE value, the statement runs without error and simply
            ' changes nothing.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' Throw with no argument rethrows the same exception and keeps its original stack
            ' trace.
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Runs the same statement as modifica_tutto, and errors are caught and rethrown to the
    ''' caller.
    ''' </summary>
    Public Sub modifica_1v(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object)
        'qui non si mette la WHERE
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' Builds the same text as modifica_tutto, so every row of the table receives PARAM_1.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1"
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.CommandText = sql
            ' As in modifica_tutto, the count of changed rows is discarded.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Also updates every row. Because PARAM_1 is declared as String, the parameter is bound as a
    ''' string whatever the column type is, and the database must convert it to that type.
    ''' </summary>
    Public Sub modifica_1_senza_where(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As String)
        'qui non si mette la WHERE
        Dim squery As String = "select * from " + nometabella + ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(squery, connessione)
        Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1"
        ' The value is bound with the string type, not with the type of the original value.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.CommandText = sql
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Sets two columns on the rows matching the WHERE value. The pairs work in order: nomecolonna1
    ''' receives PARAM_1 and nomecolonna2 receives PARAM_2.
    ''' </summary>
    Public Sub modifica_2(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' The SET items are joined by a comma with no space. For example, ("T", "A", 1, "B",
            ' "x", "ID", 5) gives "update T set A = @PARAM_1,B = @PARAM_2 where ID =
            ' @PARAM_WHERE".
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.CommandText = sql
            ' The UPDATE runs as a single statement, so both columns change together on each
            ' matching row.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Sets three columns. This follows the same pattern as modifica_2, with one more column and
    ''' parameter pair.
    ''' </summary>
    Public Sub modifica_3(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' Each @PARAM_n in the text must match a parameter added below by the same name.
            ' Editing one side without the other leaves a placeholder with no value.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub

    ''' <summary>
    ''' Sets four columns on the rows where nomecolonna_where equals the given value.
    ''' </summary>
    Public Sub modifica_4(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' The WHERE column may also appear in the SET list. WHERE picks the rows by their
            ' values from before the update, so the rows selected do not depend on the new value.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Sets five columns. The statement is built and bound the same way as in the smaller variants.
    ''' </summary>
    Public Sub modifica_5(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' Only @PARAM_WHERE comes after "where". Every other placeholder belongs to the SET
            ' list.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Sets six columns. There is no Try block here, but exceptions still reach the caller just as
    ''' in the wrapped variants.
    ''' </summary>
    Public Sub modifica_6(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Dim squery As String = "select * from " + nometabella + ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(squery, connessione)
        Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6 where " + nomecolonna_where + " = @PARAM_WHERE"
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.CommandText = sql
        ' The command stays in comando after this line and is disposed by the next call to any of
        ' these methods.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Sets seven columns and rethrows any error from the Try block unchanged.
    ''' </summary>
    Public Sub modifica_7(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' The text grows by one ",name = @PARAM_n" item for each extra column, and the WHERE
            ' clause always comes last.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
            comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
            comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
            comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
            comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
            comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
            comando.CommandText = sql
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Sets eight columns. There is no Try block, so exceptions from ExecuteNonQuery propagate
    ''' directly.
    ''' </summary>
    Public Sub modifica_8(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Dim squery As String = "select * from " + nometabella + ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(squery, connessione)
        Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8 where " + nomecolonna_where + " = @PARAM_WHERE"
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.CommandText = sql
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Sets nine columns. It works the same way as modifica_8, with one more column and parameter
    ''' pair.
    ''' </summary>
    Public Sub modifica_9(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Dim squery As String = "select * from " + nometabella + ""
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(squery, connessione)
        Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9 where " + nomecolonna_where + " = @PARAM_WHERE"
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.CommandText = sql
        ' The number of updated rows is discarded here as well.
        comando.ExecuteNonQuery()
    End Sub
    Public Sub modifica_10(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' For ten columns, the SET list holds ten comma-joined items followed by the single
            ' WHERE comparison.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10 where " + nomecolonna_where + " = @PARAM_WHERE"
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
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
            comando.CommandText = sql
            ' Zero matching rows is not an error. The call just completes without changing
            ' anything.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub
    ''' <summary>
    ''' Sets eleven columns, which is the most that any method here supports. Updating more columns
    ''' needs a new method built on the same pattern.
    ''' </summary>
    Public Sub modifica_11(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try

            Dim squery As String = "select * from " + nometabella + ""
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(squery, connessione)
            ' Repeating a column name in the SET list makes the statement fail. The row is then
            ' left unchanged and the Catch passes the error on.
            Dim sql As String = "update " + nometabella + " set " + nomecolonna1 + " = @PARAM_1," + nomecolonna2 + " = @PARAM_2," + nomecolonna3 + " = @PARAM_3," + nomecolonna4 + " = @PARAM_4," + nomecolonna5 + " = @PARAM_5," + nomecolonna6 + " = @PARAM_6," + nomecolonna7 + " = @PARAM_7," + nomecolonna8 + " = @PARAM_8," + nomecolonna9 + " = @PARAM_9," + nomecolonna10 + " = @PARAM_10," + nomecolonna11 + " = @PARAM_11 where " + nomecolonna_where + " = @PARAM_WHERE"
            ' @PARAM_WHERE is added before the SET values, while in the text it appears last.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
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
            comando.CommandText = sql
            ' The whole UPDATE runs as one statement, so either all eleven columns change on each
            ' matching row or the error leaves them unchanged.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw

        End Try
    End Sub

End Class
