Imports System.Data.SqlServerCe
Partial Public Class DATABASE



    ''' <summary>
    ''' Finds the lowest positive number not yet used among the rows that match all three filters,
    ''' so a deleted or skipped number is given out again before the sequence grows. Each matching
    ''' number marks a slot in a Boolean array, and the first unmarked slot gives the answer. With
    ''' stored numbers 1, 2 and 4 it returns 3. With 1, 2 and 3 it returns 4. With no rows it
    ''' returns 1.
    ''' </summary>
    Public Function selezione_con_where_e_and_NUMERO(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As Integer, ByVal nomecolonna_con_and_2 As String, ByVal ID_titolare2_2 As Integer) As Integer

        ' The ID values are written into the text as quoted literals, so ID_titolare = 5 becomes
        ' ='5'. Rows are sorted by a column literally named numero, so the table must have that
        ' column. The first column in nome_elenco_colonne must be that same number, because the
        ' code below reads only Item(0).
        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " ='" & ID_titolare2 & "' and " & nomecolonna_con_and_2 & " ='" & ID_titolare2_2 & "' order by numero ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' Each call replaces the shared comando, MioDataAdapter and MioDataSet fields, so they
        ' describe only the most recent query.
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Dim rowCount As Integer

        rowCount = MioDataSet.Tables(nometabella).Rows.Count

        ' An empty result means no number is taken yet, so numbering starts at 1.
        If rowCount = 0 Then
            Return 1
        Else

            Dim ultimo_numero As String

            ' The rows are sorted ascending, so the last row's first column holds the largest
            ' number. It is kept as text here and converted back to a number on the next line.
            ' With numbers 1, 2 and 4, this is "4".
            ultimo_numero = MioDataSet.Tables(nometabella).Rows(MioDataSet.Tables(nometabella).Rows.Count - 1).Item(0)
            ' A largest number of N gives N slots, indices 0 to N-1. Slot k stands for number k+1,
            ' so 4 gives slots 0 to 3 for numbers 1 to 4.
            Dim matricola As Boolean() = New Boolean(ultimo_numero - 1) {}

            For index As Integer = 0 To matricola.Length - 1
                matricola(index) = False
            Next

            For index As Integer = 0 To rowCount - 1
                ' Each stored number n sets slot n-1, and a repeated number just sets the same
                ' slot again. Every stored value must lie between 1 and the largest one, or the
                ' index falls outside the array and an exception reaches the caller.
                matricola(MioDataSet.Tables(nometabella).Rows(index).Item(0) - 1) = True
            Next

            For index As Integer = 0 To matricola.Length - 1
                ' The scan runs upward, so the first free slot is the smallest missing number.
                ' With 1, 2 and 4, slot 2 is free and the method returns 3.
                If matricola(index) = False Then
                    Return index + 1
                End If
            Next
            ' Every number from 1 to N is present, so the next one is N+1. With 1, 2 and 3 this
            ' returns 4.
            Return matricola.Length + 1
        End If

    End Function

    'queste due funzioni sono identiche. perche le ho fatte entrambe? perche le utilizzo per vedere se ci sono numeri saltati 
    'all'interno di un report e per dire quanti in una stampa

    Public Function selezione_con_where_e_and_NUMERO_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As Integer, ByVal nomecolonna_con_and_2 As String, ByVal ID_titolare2_2 As Integer) As Integer

        ' Same query text and gap search as selezione_con_where_e_and_NUMERO, so the same
        ' arguments give the same result from both methods.
        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " ='" & ID_titolare2 & "' and " & nomecolonna_con_and_2 & " ='" & ID_titolare2_2 & "' order by numero ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Dim rowCount As Integer

        rowCount = MioDataSet.Tables(nometabella).Rows.Count

        If rowCount = 0 Then
            Return 1
        Else

            Dim ultimo_numero As String

            ultimo_numero = MioDataSet.Tables(nometabella).Rows(MioDataSet.Tables(nometabella).Rows.Count - 1).Item(0)
            Dim matricola As Boolean() = New Boolean(ultimo_numero - 1) {}

            For index As Integer = 0 To matricola.Length - 1
                matricola(index) = False
            Next

            For index As Integer = 0 To rowCount - 1
                matricola(MioDataSet.Tables(nometabella).Rows(index).Item(0) - 1) = True
            Next

            For index As Integer = 0 To matricola.Length - 1
                If matricola(index) = False Then
                    Return index + 1
                End If
            Next

            Return matricola.Length + 1
        End If

    End Function

    ''' <summary>
    ''' Same gap search as the methods above, but the rows are filtered on two columns instead of
    ''' three.
    ''' </summary>
    Public Function selezione_con_where_e_and_NUMERO_continua_embedded(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As Integer) As Integer

        ' As above, the table must have a numero column, and the first selected column must hold
        ' that number.
        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " ='" & ID_titolare2 & "' order by numero ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Dim rowCount As Integer

        rowCount = MioDataSet.Tables(nometabella).Rows.Count

        If rowCount = 0 Then
            Return 1
        Else

            Dim ultimo_numero As String

            ultimo_numero = MioDataSet.Tables(nometabella).Rows(MioDataSet.Tables(nometabella).Rows.Count - 1).Item(0)
            Dim matricola As Boolean() = New Boolean(ultimo_numero - 1) {}

            For index As Integer = 0 To matricola.Length - 1
                matricola(index) = False
            Next

            For index As Integer = 0 To rowCount - 1
                matricola(MioDataSet.Tables(nometabella).Rows(index).Item(0) - 1) = True
            Next

            For index As Integer = 0 To matricola.Length - 1
                If matricola(index) = False Then
                    Return index + 1
                End If
            Next

            ' No gap exists between 1 and the largest number, so the result is one past it.
            Return matricola.Length + 1
        End If

    End Function

    ''' <summary>
    ''' Builds a query from three caller-written fragments joined with UNION ALL, so duplicate rows
    ''' from different parts are all kept. Each part must return the same number of columns with
    ''' compatible types, in the same order.
    ''' </summary>
    Public Function selezione_con_where_e_and_con_colonna_checkbox_embedded(ByVal select_fromInner As String, ByVal where_inner As String, ByVal groupby_inner As String, ByVal select_fromLeft As String, ByVal groupby_left As String, ByVal select_from_right As String, ByVal groupby_right As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        ' where_inner goes only into the first part. The second and third parts get their
        ' filtering, if any, inside their own select_from and group-by text.
        Me.comando = New SqlCeCommand("" + select_fromInner + " " + where_inner + " " + groupby_inner + " UNION ALL " + select_fromLeft + " " + groupby_left + " UNION ALL " + select_from_right + " " + groupby_right + "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' The result table is always named elenco2, so callers must read Tables("elenco2").
        MioDataAdapter.Fill(MioDataSet, "elenco2")

        If colonna_ceckbox Then 'dobbiamo vedere se inserire colonna checkbox
            ' An empty expression makes an ordinary Boolean column, and SetOrdinal(0) moves it to
            ' the left. Every row starts with DBNull in it. The header must not match any selected
            ' column name, or Add throws.
            With MioDataSet.Tables("elenco2").Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "") 'aaggiungere una colonna con nome 
                .SetOrdinal(0)
            End With
        End If

        Return MioDataSet

    End Function

    Public Function selezione_con_where_e_and_con_colonna_checkbox_embedded_2(ByVal select_fromInner As String, ByVal where_inner As String, ByVal groupby_inner As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        ' One fragment only, with no UNION. The result again goes into a table named elenco2.
        Me.comando = New SqlCeCommand("" + select_fromInner + " " + where_inner + " " + groupby_inner + "", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "elenco2")

        If colonna_ceckbox Then 'dobbiamo vedere se inserire colonna checkbox
            With MioDataSet.Tables("elenco2").Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "") 'aaggiungere una colonna con nome 
                .SetOrdinal(0)
            End With
        End If

        Return MioDataSet

    End Function

    Public Function selezione_con_where_e_and_con_colonna_checkbox(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String, ByVal colonna_ceckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As DataSet

        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2", connessione)
        ' If(ID_titolare2, "") turns Nothing into an empty string, so the parameter always has a
        ' value. A Nothing argument therefore matches rows whose column is the empty string.
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        If colonna_ceckbox Then 'dobbiamo vedere se inserire colonna checkbox
            With MioDataSet.Tables(nometabella).Columns.Add(nomeHeader_colonnacheckbox, GetType(Boolean), "") 'aaggiungere una colonna con nome 
                .SetOrdinal(0)
            End With
        End If

        Return MioDataSet

    End Function

    ''' <summary>
    ''' Joins two filtered selects with UNION, which removes duplicate rows across both parts. The
    ''' GROUP BY text is placed after the first select's WHERE, so it groups only the first part.
    ''' </summary>
    Public Function selezione_UNION_con_where_e_and_con_colonna_checkbox_GROUPBY(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String, ByVal groupby As String, ByVal nome_elenco_colonne_UNI As String, ByVal nometabella_UNI As String, ByVal nomecolonna_con_whereUNI As String, ByVal ID_titolare_UNI As Integer, ByVal nomecolonna_con_and_UNI As String, ByVal ID_titolare2_UNI As String) As DataSet

        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2 GROUP BY " & groupby & " UNION select " & nome_elenco_colonne_UNI & " FROM " & nometabella_UNI & " where " & nomecolonna_con_whereUNI & " ='" & ID_titolare_UNI & "' and " & nomecolonna_con_and_UNI & " =@ID_titolare2_UNI", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        Me.comando.Parameters.AddWithValue("@ID_titolare2_UNI", If(ID_titolare2_UNI, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' The combined result is stored under the first table's name, nometabella.
        MioDataAdapter.Fill(MioDataSet, nometabella)

        ' The check-box column is added every time, named with a single space, and placed first.
        With MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "")
            .SetOrdinal(0)
        End With

        Return MioDataSet

    End Function

    Public Function selezione_UNION_con_where_e_and_con_colonna_checkbox(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String, ByVal nome_elenco_colonne_UNI As String, ByVal nometabella_UNI As String, ByVal nomecolonna_con_whereUNI As String, ByVal ID_titolare_UNI As Integer, ByVal nomecolonna_con_and_UNI As String, ByVal ID_titolare2_UNI As String) As DataSet

        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2 UNION select " & nome_elenco_colonne_UNI & " FROM " & nometabella_UNI & " where " & nomecolonna_con_whereUNI & " ='" & ID_titolare_UNI & "' and " & nomecolonna_con_and_UNI & " =@ID_titolare2_UNI", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        Me.comando.Parameters.AddWithValue("@ID_titolare2_UNI", If(ID_titolare2_UNI, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        With MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "")
            .SetOrdinal(0)
        End With

        Return MioDataSet

    End Function

    ''' <summary>
    ''' No return type is declared, so callers get the DataSet back as Object. Both string filters
    ''' go through parameters, with Nothing replaced by "".
    ''' </summary>
    Public Function selezione_con_where_e_DUE_and_con_colonna_checkbox(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String, ByVal nomecolonna_con_and2 As String, ByVal condizioneAnd2 As String)

        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2 and " & nomecolonna_con_and2 & " =@condizioneAnd2", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        Me.comando.Parameters.AddWithValue("@condizioneAnd2", If(condizioneAnd2, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        With MioDataSet.Tables(nometabella).Columns.Add(" ", GetType(Boolean), "")
            .SetOrdinal(0)
        End With

        Return MioDataSet

    End Function

    Public Function selezione_con_where_e_and(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String) As DataSet

        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet

    End Function

    Public Function selezione_con_where_e_and_diverso(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String) As DataSet

        ' The second condition uses <>, so it keeps rows whose column differs from the value. SQL
        ' does not treat a NULL column as different, so those rows are dropped too.
        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " <>@ID_titolare2", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)
        Return MioDataSet

    End Function

    Public Function selezione_con_where_e_and_con_colonna_checkbox_ASC(ByVal nome_elenco_colonne As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal ID_titolare As Integer, ByVal nomecolonna_con_and As String, ByVal ID_titolare2 As String, ByVal orderby As String) As DataSet

        ' The sort is DESC whatever the method name says, so the first row holds the largest
        ' orderby value.
        Me.comando = New SqlCeCommand("select " & nome_elenco_colonne & " FROM " & nometabella & " where " & nomecolonna_con_where & " ='" & ID_titolare & "' and " & nomecolonna_con_and & " =@ID_titolare2 order by " & orderby & " DESC ", connessione)
        Me.comando.Parameters.AddWithValue("@ID_titolare2", If(ID_titolare2, ""))
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, nometabella)

        Return MioDataSet

    End Function

    ''' <summary>
    ''' Returns one more than the largest value in the column. With stored values 3, 7 and 12 it
    ''' returns 13.
    ''' </summary>
    Public Function ultimo_id_inserito(ByVal nometabella As String, ByVal nomecolonna As String) As Integer
        Me.comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " order by " + nomecolonna + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        ' The table is stored as soggetti whatever nometabella is. Only this method reads it back.
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Dim ultimo_id As Integer

        Try
            ' The rows are sorted ascending, so the last row holds the largest value. On an empty
            ' table, Rows(-1) throws.
            ultimo_id = MioDataSet.Tables("soggetti").Rows(MioDataSet.Tables("soggetti").Rows.Count - 1).Item(0) + 1
        Catch ex As Exception
            ' Any failure gives 1, including an empty table or a value that cannot be converted to
            ' Integer.
            ultimo_id = 1
        End Try

        Return ultimo_id
    End Function

    ''' <summary>
    ''' Returns the selected columns of the matching rows as a string array. ExecuteReader needs
    ''' connessione to be open already, unlike the adapter methods in this file.
    ''' </summary>
    Public Function ottieni_stringhe(ByVal selezione As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal valore As String) As String()

        ' The array starts with one slot, and each field read adds one more, so the result always
        ' has one more slot than there are fields. Three fields A, B and C give {A, B, C,
        ' Nothing}. No rows give a single Nothing.
        Dim stringhe(0) As String

        Me.comando = New SqlCeCommand("select " & selezione & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore", connessione)
        Me.comando.Parameters.AddWithValue("@valore", If(valore, ""))

        Dim reader As SqlCeDataReader = comando.ExecuteReader()

        Try
            While reader.Read()
                Dim i As Integer
                For i = 0 To reader.FieldCount - 1
                    If IsDBNull(reader.GetValue(i)) Then
                    Else
                        ' A DBNull field leaves its slot untouched: Nothing on the first row, or
                        ' the previous row's value on later rows.
                        stringhe(i) = reader.GetValue(i)
                    End If
                    ' On each new row, i restarts at 0 and this ReDim shrinks the array back
                    ' before growing it again. Every row overwrites the same slots, so mostly the
                    ' last row's values survive.
                    ReDim Preserve stringhe(0 To i + 1) 'mette un elemento in più
                Next
            End While

            reader.Close()
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
            End If

        End Try

        Return stringhe

    End Function

    ''' <summary>
    ''' Same reading loop as ottieni_stringhe, with a second filter. Both filter values go through
    ''' parameters, and Nothing becomes "".
    ''' </summary>
    Public Function ottieni_stringhe_con_and(ByVal selezione As String, ByVal nometabella As String, ByVal nomecolonna_con_where As String, ByVal valore As String, ByVal nomecolonna_con_and As String, ByVal ID As String) As String()

        Dim stringhe(0) As String

        Me.comando = New SqlCeCommand("select " & selezione & " FROM " & nometabella & " where " & nomecolonna_con_where & " =@valore and " & nomecolonna_con_and & " =@ID", connessione)
        Me.comando.Parameters.AddWithValue("@valore", If(valore, ""))
        Me.comando.Parameters.AddWithValue("@ID", If(ID, ""))

        Dim reader As SqlCeDataReader = comando.ExecuteReader()

        Try
            While reader.Read()
                Dim i As Integer
                For i = 0 To reader.FieldCount - 1
                    If IsDBNull(reader.GetValue(i)) Then
                    Else
                        stringhe(i) = reader.GetValue(i)
                    End If
                    ReDim Preserve stringhe(0 To i + 1) 'mette un elemento in più
                Next
            End While

            reader.Close()
        Finally
            If Not reader Is Nothing Then
                reader.Dispose()
            End If

        End Try

        Return stringhe

    End Function

    ''' <summary>
    ''' Builds the next code as a number padded to five digits. Val reads the leading numeric part
    ''' of each stored value and the largest one is taken, so "00007" and "00012" give 12, then 13,
    ''' then "00013".
    ''' </summary>
    Public Function numero_progressivo_codice(ByVal nometabella As String, ByVal nomecolonna As String) As String

        Me.comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " order by " + nomecolonna + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Dim ultimo_id As Integer
        Dim codice_progressivo As String

        ultimo_id = 0
        For Each riga As DataRow In MioDataSet.Tables("soggetti").Rows
            ' Every row is scanned, because the text sort would not put the largest number last
            ' ("9" comes after "10"). NULL values are skipped, and text with no leading digits
            ' counts as 0.
            If Not IsDBNull(riga.Item(0)) Then ultimo_id = Math.Max(ultimo_id, CInt(Val(riga.Item(0))))
        Next

        ultimo_id = ultimo_id + 1

        ' The branches pad to five characters: 9 gives "00009", 10 gives "00010" and 100 gives
        ' "00100". An empty table gives "00001".
        If ultimo_id <= 9 Then
            codice_progressivo = "0000" & ultimo_id
        ElseIf ultimo_id > 9 And ultimo_id <= 99 Then
            codice_progressivo = "000" & ultimo_id
        ElseIf ultimo_id > 99 And ultimo_id <= 999 Then
            codice_progressivo = "00" & ultimo_id
        ElseIf ultimo_id > 999 And ultimo_id <= 9999 Then
            codice_progressivo = "0" & ultimo_id
        Else
            ' From 10000 upward no zeros are added, so 10000 becomes "10000" and 123456 becomes
            ' "123456".
            codice_progressivo = ultimo_id
        End If

        Return codice_progressivo

    End Function

    ''' <summary>
    ''' Works like ultimo_id_inserito: one past the largest value, or 1 when the table is empty or
    ''' the value does not convert.
    ''' </summary>
    Public Function leggere_ultimo_id_piu_uno(ByVal nometabella As String, ByVal nomecolonna As String) As Integer
        Me.comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " order by " + nomecolonna + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Dim ultimo_id As Integer

        Try
            ultimo_id = MioDataSet.Tables("soggetti").Rows(MioDataSet.Tables("soggetti").Rows.Count - 1).Item(0) + 1
        Catch ex As Exception
            ultimo_id = 1
        End Try

        Return ultimo_id
    End Function

    ''' <summary>
    ''' Returns the largest value itself, without adding one.
    ''' </summary>
    Public Function leggere_ultimo_id(ByVal nometabella As String, ByVal nomecolonna As String) As Integer
        Me.comando = New SqlCeCommand("select " + nomecolonna + " FROM " + nometabella + " order by " + nomecolonna + " ASC", connessione)
        MioDataAdapter = New SqlCeDataAdapter(comando)
        MioDataSet = New DataSet
        MioDataAdapter.Fill(MioDataSet, "soggetti")
        Dim ultimo_id As Integer

        Try
            ultimo_id = MioDataSet.Tables("soggetti").Rows(MioDataSet.Tables("soggetti").Rows.Count - 1).Item(0)
        Catch ex As Exception
            ' An empty table also returns 1, which looks the same as a table whose largest value
            ' is 1.
            ultimo_id = 1
        End Try

        Return ultimo_id
    End Function


End Class
