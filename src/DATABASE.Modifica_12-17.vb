' Updates rows in a SQL Server Compact table with one UPDATE statement that sets a fixed number of
' columns on every row where one column equals a given value. The number of columns is twelve to
' seventeen, depending on the method. Each method follows the same path: it disposes the command
' held in the shared comando field, creates a new SqlCeCommand on the shared connessione, adds one
' parameter per value plus one for the match value, switches the command text to the UPDATE and
' runs it. Table and column names go into the statement as literal text, while every value goes in
' as a parameter. The methods differ only in how many column/value pairs they take, so a change to
' one usually has to be repeated in the others.
Imports System.Data.SqlServerCe
Partial Public Class DATABASE
#Region "MODIFICA2"
    ''' <summary>
    ''' Sets twelve columns on every row of nometabella whose nomecolonna_where equals
    ''' nomeoggetto_uguaglianza, pairing each nomecolonnaN with PARAM_N. If no row matches, nothing
    ''' changes and no error is raised. If several rows match, all of them are set. Any exception is
    ''' passed on to the caller.
    ''' </summary>
    Public Sub modifica_12(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' The Catch block rethrows with a bare Throw, which keeps the original exception and its
        ' stack trace, so callers see exactly what SqlCe raised.
        Try
            ' This SELECT is only the command's first CommandText. It is replaced by the UPDATE
            ' before anything runs, so no rows are read here.
            Dim strsql2 As String = "select * from " & nometabella & ""
            ' comando is a field shared by the whole class. Disposing it first releases the
            ' command left by the previous call on this instance, so a command taken from an
            ' earlier call must not be used once this one starts.
            If comando IsNot Nothing Then comando.Dispose()
            ' The command is bound to connessione, which must already be open because nothing here
            ' opens it. ExecuteNonQuery throws on a closed connection.
            comando = New SqlCeCommand(strsql2, connessione)
            ' Names are joined in verbatim, so each must be a valid identifier as written, in
            ' brackets if it holds spaces or reserved words. For example, table T, columns A
            ' through L and match column K give "update T set A = @PARAM_1,B = @PARAM_2,...,L =
            ' @PARAM_12 where K = @PARAM_WHERE". The missing space after each comma is still valid
            ' SQL.
            Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12 where " & nomecolonna_where & " = @PARAM_WHERE"
            ' AddWithValue infers each parameter's SQL type from the runtime type of the value, so
            ' each value should already have a .NET type compatible with its target column.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' PARAM_1 reaches nomecolonna1 only through the shared placeholder name @PARAM_1 in
            ' strsql. The same numbering links every later pair, so renaming a placeholder means
            ' changing it in both places.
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
            ' Changing CommandText keeps the parameters already added. Only the UPDATE is sent,
            ' with its thirteen placeholders (twelve columns plus the WHERE value) filled.
            comando.CommandText = strsql
            ' The affected-row count returned by ExecuteNonQuery is discarded, so a caller cannot
            ' tell from this method whether zero, one or many rows were set.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as modifica_12 with a thirteenth column pair. Failures are likewise passed on
    ''' to the caller.
    ''' </summary>
    Public Sub modifica_13(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            Dim strsql2 As String = "select * from " & nometabella & ""
            If comando IsNot Nothing Then comando.Dispose()
            ' This replaces and disposes whatever command the previous call on this instance left
            ' in comando, just as in modifica_12.
            comando = New SqlCeCommand(strsql2, connessione)
            ' The only addition to the modifica_12 text is nomecolonna13 = @PARAM_13. The WHERE
            ' clause still tests a single column for equality.
            Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13 where " & nomecolonna_where & " = @PARAM_WHERE"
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
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            ' Every placeholder in strsql needs a matching parameter. @PARAM_13 is the one
            ' modifica_12 does not have.
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            comando.CommandText = strsql
            ' Runs the UPDATE with fourteen parameters in total: thirteen set values and the match
            ' value.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' A bare Throw rethrows the original exception unchanged, so the Try block adds no
            ' handling of its own.
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as modifica_12 with fourteen column pairs. Failures are passed on to the
    ''' caller.
    ''' </summary>
    Public Sub modifica_14(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            Dim strsql2 As String = "select * from " & nometabella & ""
            ' This command is disposed again by the next call on this instance, so it lives only
            ' until then.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(strsql2, connessione)
            ' Fourteen SET assignments. With columns A through N and match column K, the text ends
            ' "...,M = @PARAM_13,N = @PARAM_14 where K = @PARAM_WHERE". Every column name must be
            ' non-empty, or the statement cannot be parsed.
            Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14 where " & nomecolonna_where & " = @PARAM_WHERE"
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
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            ' The @PARAM_14 value must match the name in strsql exactly, prefix included.
            comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            comando.CommandText = strsql
            ' Fifteen parameters are sent: fourteen set values plus the match value.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
    End Sub
    ''' <summary>
    ''' Same contract as modifica_12 with fifteen column pairs. Failures are passed on to the
    ''' caller.
    ''' </summary>
    Public Sub modifica_15(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            Dim strsql2 As String = "select * from " & nometabella & ""
            ' The disposal and the shared field work exactly as in the shorter overloads.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(strsql2, connessione)
            ' Fifteen SET assignments. If two nomecolonna arguments name the same column, SQL
            ' Server Compact rejects the statement rather than applying the later value.
            Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15 where " & nomecolonna_where & " = @PARAM_WHERE"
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
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            ' @PARAM_15 is the last set value added. The WHERE value was already added first, at
            ' the top of the list.
            comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
            comando.CommandText = strsql
            ' Sixteen parameters in total. The row count is discarded here too.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            Throw
        End Try
    End Sub

    ''' <summary>
    ''' Sets sixteen columns on every row whose nomecolonna_where equals nomeoggetto_uguaglianza, in
    ''' the same way as modifica_12. It has no Try block, but exceptions still reach the caller,
    ''' since the other overloads only rethrow them.
    ''' </summary>
    Public Sub modifica_16(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' This SELECT text is overwritten at the CommandText assignment below before execution.
        Dim strsql2 As String = "select * from " & nometabella & ""
        ' If this line throws or the method fails later, comando still refers to whatever was
        ' assigned last. The next call disposes it in the same way.
        If comando IsNot Nothing Then comando.Dispose()
        comando = New SqlCeCommand(strsql2, connessione)
        ' Sixteen SET assignments followed by the single-column WHERE. Only nomecolonna16 =
        ' @PARAM_16 is new compared with modifica_15.
        Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16 where " & nomecolonna_where & " = @PARAM_WHERE"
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
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        ' This is the sixteenth set value. Together with @PARAM_WHERE it completes the seventeen
        ' placeholders in strsql.
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        comando.CommandText = strsql
        ' Any error from SqlCe, such as an unknown column or a type mismatch, surfaces directly
        ' from this call.
        comando.ExecuteNonQuery()
    End Sub
    ''' <summary>
    ''' Same contract as modifica_12 with seventeen column pairs. Failures are passed on to the
    ''' caller.
    ''' </summary>
    Public Sub modifica_17(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        Try
            Dim strsql2 As String = "select * from " & nometabella & ""
            ' This step is unchanged from the other overloads: the previous command is released
            ' before the shared field is replaced.
            If comando IsNot Nothing Then comando.Dispose()
            comando = New SqlCeCommand(strsql2, connessione)
            ' Seventeen SET assignments, the longest statement in this group. With columns A
            ' through Q and match column K, it ends "...,Q = @PARAM_17 where K = @PARAM_WHERE".
            Dim strsql As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17 where " & nomecolonna_where & " = @PARAM_WHERE"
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
            comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
            comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
            comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
            comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
            comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
            ' @PARAM_17 fills the last placeholder. Dropping this line would leave the statement
            ' with an undeclared parameter.
            comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
            comando.CommandText = strsql
            ' Eighteen parameters are sent: seventeen set values plus the match value. Every row
            ' that matches gets all seventeen columns.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is rethrown as is, including its stack trace, as in every overload
            ' that has a Try block.
            Throw
        End Try
    End Sub
#End Region

End Class
