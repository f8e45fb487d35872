Imports System.Data.SqlServerCe
Partial Public Class DATABASE

#Region "ANDAMENTO VENDITE ecc..."
    ''' <summary>
    ''' fa andamento per una terza tabella (che inglobi tutte le date), prendendo le date appunto dalla terza tabella aggiunta, serve così di colonna data normale.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_embedded_Selec_Left_Right(ByVal _nome_DATA_select As String, ByVal _nome_DATA_left As String, ByVal _nome_DATA_right As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal select_fromInner As String, ByVal whereInner As String, ByVal groupbyInner As String, ByVal select_fromLeft As String, ByVal whereInner_left As String, ByVal groupbyLeft As String, ByVal select_fromRight As String, ByVal whereInner_right As String, ByVal groupbyRight As String, ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As Data.DataSet
        ' Builds three date-range fragments chosen by stato_periodo, one for each query part, then
        ' joins the caller's three query pieces with UNION ALL and fills the shared MioDataSet. If
        ' stato_periodo matches none of the handled values, the fragments stay empty and no date
        ' filter is added.
        Dim periodo_select As String = ""
        Dim periodo_sx As String = ""
        ' periodo_select, periodo_sx and periodo_rx filter the inner, left and right parts. Each
        ' uses its own date column, but all three always get the same range.
        Dim periodo_rx As String = ""
        ' A new DataSet is created on every call and stored in the class field, so the object
        ' returned is the one the field now holds.
        MioDataSet = New DataSet
        ' Reused buffer: each fragment is assembled piece by piece and joined with String.Concat.
        Dim arraystring() As String

        ' Every fragment has the form "and ((convert(datetime, col,103) between
        ' convert(datetime,'start',103) and convert(datetime,'end',103)))", where style 103 reads
        ' text as day/month/year. Because it starts with "and", the caller's where string must
        ' already hold a WHERE condition for it to extend.
        If stato_periodo = Periodo.anno_corrente Then

            ' Current year: if the current year is Y, the range is 01/01/Y to 31/12/Y for the
            ' inner part's date column.
            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_select
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year)
            arraystring(6) = "',103)))"
            periodo_select = String.Concat(arraystring)

            ' Same current-year range, applied to the left part's date column.
            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_left
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year)
            arraystring(6) = "',103)))"
            periodo_sx = String.Concat(arraystring)

            ' Same current-year range, applied to the right part's date column.
            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_right
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year)
            arraystring(6) = "',103)))"
            periodo_rx = String.Concat(arraystring)

        ElseIf stato_periodo = Periodo.anno_scorso Then

            ' Previous year: Year - 1 gives the whole prior calendar year, from 01/01/(Y-1) to
            ' 31/12/(Y-1).
            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_select
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year - 1)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year - 1)
            arraystring(6) = "',103)))"
            periodo_select = String.Concat(arraystring)

            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_left
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year - 1)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year - 1)
            arraystring(6) = "',103)))"
            periodo_sx = String.Concat(arraystring)

            arraystring = New String(6) {}
            arraystring(0) = " and ((convert(datetime, "
            arraystring(1) = _nome_DATA_right
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year - 1)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year - 1)
            arraystring(6) = "',103)))"

            periodo_rx = String.Concat(arraystring)


            'switch su mese corrente
        ElseIf stato_periodo = Periodo.mese_corrente Then

            ' Current month needs thirteen pieces because the end day depends on the month;
            ' DaysInMonth supplies it. In month 2 of a leap year the range ends at 29/2/Y, and in
            ' month 4 at 30/4/Y. Month and year are integers stored into a String array through
            ' implicit conversion, and the month is written without zero padding.
            arraystring = New String(12) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_DATA_select
            arraystring(2) = ",103) between convert(datetime, '01/"
            arraystring(3) = DateTime.Now.Month
            arraystring(4) = "/"
            arraystring(5) = DateTime.Now.Year
            arraystring(6) = "',103) and convert(datetime,'"
            arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
            arraystring(8) = "/"
            arraystring(9) = DateTime.Now.Month
            arraystring(10) = "/"
            arraystring(11) = DateTime.Now.Year
            arraystring(12) = "',103)))"
            periodo_select = String.Concat(arraystring)

            ' Same current-month range for the left part's date column.
            arraystring = New String(12) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_DATA_left
            arraystring(2) = ",103) between convert(datetime, '01/"
            arraystring(3) = DateTime.Now.Month
            arraystring(4) = "/"
            arraystring(5) = DateTime.Now.Year
            arraystring(6) = "',103) and convert(datetime,'"
            arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
            arraystring(8) = "/"
            arraystring(9) = DateTime.Now.Month
            arraystring(10) = "/"
            arraystring(11) = DateTime.Now.Year
            arraystring(12) = "',103)))"
            periodo_sx = String.Concat(arraystring)

            ' Same current-month range for the right part's date column.
            arraystring = New String(12) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_DATA_right
            arraystring(2) = ",103) between convert(datetime, '01/"
            arraystring(3) = DateTime.Now.Month
            arraystring(4) = "/"
            arraystring(5) = DateTime.Now.Year
            arraystring(6) = "',103) and convert(datetime,'"
            arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
            arraystring(8) = "/"
            arraystring(9) = DateTime.Now.Month
            arraystring(10) = "/"
            arraystring(11) = DateTime.Now.Year
            arraystring(12) = "',103)))"

            periodo_rx = String.Concat(arraystring)

            'switch su mese scorso
        ElseIf stato_periodo = Periodo.mese_scorso Then

            ' Previous month in January must wrap to December of the prior year. Month - 1 would
            ' be 0, and DaysInMonth(year, 0) throws ArgumentOutOfRangeException, so this branch
            ' hard-codes 01/12 to 31/12 of Year - 1.
            If DateTime.Now.Month = 1 Then
                arraystring = New String(6) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_select
                arraystring(2) = ",103) between convert(datetime, '01/12/"
                arraystring(3) = CStr(DateTime.Now.Year - 1)
                arraystring(4) = "',103) and convert(datetime,'31/12/"
                arraystring(5) = CStr(DateTime.Now.Year - 1)
                arraystring(6) = "',103)))"

                periodo_select = String.Concat(arraystring)

                arraystring = New String(6) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_left
                arraystring(2) = ",103) between convert(datetime, '01/12/"
                arraystring(3) = CStr(DateTime.Now.Year - 1)
                arraystring(4) = "',103) and convert(datetime,'31/12/"
                arraystring(5) = CStr(DateTime.Now.Year - 1)
                arraystring(6) = "',103)))"


                periodo_sx = String.Concat(arraystring)

                arraystring = New String(6) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_right
                arraystring(2) = ",103) between convert(datetime, '01/12/"
                arraystring(3) = CStr(DateTime.Now.Year - 1)
                arraystring(4) = "',103) and convert(datetime,'31/12/"
                arraystring(5) = CStr(DateTime.Now.Year - 1)
                arraystring(6) = "',103)))"

                periodo_rx = String.Concat(arraystring)

            Else

                ' For any other month, the range runs from day 1 to DaysInMonth of month Month - 1
                ' in the same year. For example, in month 3 of a leap year it becomes 01/2/Y to
                ' 29/2/Y, and in month 5 it becomes 01/4/Y to 30/4/Y.
                arraystring = New String(12) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_select
                arraystring(2) = ",103) between convert(datetime, '01/"
                arraystring(3) = CStr(DateTime.Now.Month - 1)
                arraystring(4) = "/"
                arraystring(5) = CStr(DateTime.Now.Year)
                arraystring(6) = "',103) and convert(datetime,'"
                arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)
                arraystring(8) = "/"
                arraystring(9) = CStr(DateTime.Now.Month - 1)
                arraystring(10) = "/"
                arraystring(11) = DateTime.Now.Year
                arraystring(12) = "',103)))"

                periodo_select = String.Concat(arraystring)

                arraystring = New String(12) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_left
                arraystring(2) = ",103) between convert(datetime, '01/"
                arraystring(3) = CStr(DateTime.Now.Month - 1)
                arraystring(4) = "/"
                arraystring(5) = CStr(DateTime.Now.Year)
                arraystring(6) = "',103) and convert(datetime,'"
                arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)
                arraystring(8) = "/"
                arraystring(9) = CStr(DateTime.Now.Month - 1)
                arraystring(10) = "/"
                arraystring(11) = DateTime.Now.Year
                arraystring(12) = "',103)))"

                periodo_sx = String.Concat(arraystring)

                arraystring = New String(12) {}
                arraystring(0) = " and ((convert(datetime, "
                arraystring(1) = _nome_DATA_right
                arraystring(2) = ",103) between convert(datetime, '01/"
                arraystring(3) = CStr(DateTime.Now.Month - 1)
                arraystring(4) = "/"
                arraystring(5) = CStr(DateTime.Now.Year)
                arraystring(6) = "',103) and convert(datetime,'"
                arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)
                arraystring(8) = "/"
                arraystring(9) = CStr(DateTime.Now.Month - 1)
                arraystring(10) = "/"
                arraystring(11) = DateTime.Now.Year
                arraystring(12) = "',103)))"

                periodo_rx = String.Concat(arraystring)

            End If

        ElseIf stato_periodo = Periodo.da_a Then
            ' Custom range: both values are turned to text with CStr and each single quote is
            ' doubled, so a quote stays inside the SQL literal. The resulting text must be
            ' readable by style 103 as day/month/year. The column names are concatenated as given.
            periodo_select = (" and ((convert(datetime, " + _nome_DATA_select + ",103) between convert(datetime, '" & Replace(CStr(_Valore_data_DA), "'", "''") & "',103) and convert(datetime,'" & Replace(CStr(_Valore_data_A), "'", "''") & "',103)))")
            periodo_sx = (" and ((convert(datetime, " + _nome_DATA_left + ",103) between convert(datetime, '" & Replace(CStr(_Valore_data_DA), "'", "''") & "',103) and convert(datetime,'" & Replace(CStr(_Valore_data_A), "'", "''") & "',103)))")
            periodo_rx = (" and ((convert(datetime, " + _nome_DATA_right + ",103) between convert(datetime, '" & Replace(CStr(_Valore_data_DA), "'", "''") & "',103) and convert(datetime,'" & Replace(CStr(_Valore_data_A), "'", "''") & "',103)))")

        End If

        ' A query runs only when stato_stato is Stato.tutti. For any other value the method
        ' returns the empty DataSet created above, with no "elenco" table.
        If stato_stato = Stato.tutti Then

            ' The resulting SQL is the inner select, its where, its period and its group by, then
            ' UNION ALL with the left and right parts built the same way, then colonna_orderby.
            ' colonna_orderby must carry its own ORDER BY keyword and sorts the whole union.
            ' select_fromLeft and select_fromRight are joined to their where strings with no
            ' space, so the caller supplies the separator. UNION ALL keeps duplicate rows and
            ' needs all three selects to return the same number of compatible columns.
            comando = New SqlCeCommand("" + select_fromInner + " " + whereInner + " " + periodo_select + " " + groupbyInner + " UNION ALL " + select_fromLeft + "" + whereInner_left + " " + periodo_sx + " " + groupbyLeft + " UNION ALL " + select_fromRight + "" + whereInner_right + " " + periodo_rx + " " + groupbyRight + " " + colonna_orderby + "", connessione)
            MioDataAdapter = New SqlCeDataAdapter(comando)
            ' Fill opens connessione if it is closed, closes it again afterwards, and loads every
            ' row into a table named "elenco".
            MioDataAdapter.Fill(MioDataSet, "elenco")
            If colonnacheckbox = True Then
                ' Adds a Boolean column named by the caller and moves it to position 0 so it comes
                ' first. The empty expression leaves it an ordinary column whose cells start as
                ' DBNull. If the query already returns a column with that name, Columns.Add throws
                ' DuplicateNameException.
                Me.MioDataSet.Tables("elenco").Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)
            End If

        End If
        ' The DataSet returned is the same object the MioDataSet field points to until the next
        ' call replaces it.
        Return MioDataSet


    End Function
    ''' <summary>
    ''' Same period and query assembly as the method above, but with a single date column. Only the
    ''' inner part gets a where clause and a date filter; the left and right parts are appended with
    ''' just their group by.
    ''' </summary>
    Public Function gestione_andamento_per_date_con_where_embedded(ByVal _nome_colonnaDATA As String, ByVal _Valore_data_DA As Object, ByVal _Valore_data_A As Object, ByVal select_fromInner As String, ByVal whereInner As String, ByVal groupbyInner As String, ByVal select_fromLeft As String, ByVal groupbyLeft As String, ByVal select_fromRight As String, ByVal groupbyRight As String, ByVal colonna_orderby As String, ByVal colonnacheckbox As Boolean, ByVal nomeHeader_colonnacheckbox As String) As Data.DataSet
        Dim periodo_data As String = ""
        MioDataSet = New DataSet
        Dim arraystring() As String
        ' The branches produce the same ranges as the method above. Here the fragment has no
        ' leading space, so it relies on the space the query assembly puts after whereInner.
        If stato_periodo = Periodo.anno_corrente Then
            arraystring = New String(6) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_colonnaDATA
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year)
            arraystring(6) = "',103)))"
            periodo_data = String.Concat(arraystring)
        ElseIf stato_periodo = Periodo.anno_scorso Then
            arraystring = New String(6) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_colonnaDATA
            arraystring(2) = ",103) between convert(datetime, '01/01/"
            arraystring(3) = CStr(DateTime.Now.Year - 1)
            arraystring(4) = "',103) and convert(datetime,'31/12/"
            arraystring(5) = CStr(DateTime.Now.Year - 1)
            arraystring(6) = "',103)))"
            periodo_data = String.Concat(arraystring)

        ElseIf stato_periodo = Periodo.mese_corrente Then
            ' Current month: the range ends on DaysInMonth of the current month, so a 30-day month
            ' ends at 30 and February ends at 28 or 29.
            arraystring = New String(12) {}
            arraystring(0) = "and ((convert(datetime, "
            arraystring(1) = _nome_colonnaDATA
            arraystring(2) = ",103) between convert(datetime, '01/"
            arraystring(3) = DateTime.Now.Month
            arraystring(4) = "/"
            arraystring(5) = DateTime.Now.Year
            arraystring(6) = "',103) and convert(datetime,'"
            arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month)
            arraystring(8) = "/"
            arraystring(9) = DateTime.Now.Month
            arraystring(10) = "/"
            arraystring(11) = DateTime.Now.Year
            arraystring(12) = "',103)))"
            periodo_data = String.Concat(arraystring)

        ElseIf stato_periodo = Periodo.mese_scorso Then

            ' January wraps to December of the previous year, because DaysInMonth(year, 0) would
            ' throw in the general branch below.
            If DateTime.Now.Month = 1 Then

                arraystring = New String(6) {}
                arraystring(0) = "and ((convert(datetime, "
                arraystring(1) = _nome_colonnaDATA
                arraystring(2) = ",103) between convert(datetime, '01/12/"
                arraystring(3) = CStr(DateTime.Now.Year - 1)
                arraystring(4) = "',103) and convert(datetime,'31/12/"
                arraystring(5) = CStr(DateTime.Now.Year - 1)
                arraystring(6) = "',103)))"
                periodo_data = String.Concat(arraystring)

            Else
                ' Other months use month Month - 1 of the same year, from day 1 to that month's
                ' DaysInMonth.
                arraystring = New String(12) {}
                arraystring(0) = "and ((convert(datetime, "
                arraystring(1) = _nome_colonnaDATA
                arraystring(2) = ",103) between convert(datetime, '01/"
                arraystring(3) = CStr(DateTime.Now.Month - 1)
                arraystring(4) = "/"
                arraystring(5) = CStr(DateTime.Now.Year)
                arraystring(6) = "',103) and convert(datetime,'"
                arraystring(7) = DateTime.DaysInMonth(DateTime.Now.Year, DateTime.Now.Month - 1)
                arraystring(8) = "/"
                arraystring(9) = CStr(DateTime.Now.Month - 1)
                arraystring(10) = "/"
                arraystring(11) = DateTime.Now.Year
                arraystring(12) = "',103)))"
                periodo_data = String.Concat(arraystring)
            End If
        ElseIf stato_periodo = Periodo.da_a Then
            ' Custom range: single quotes in the two values are doubled, and the text must be
            ' readable by style 103 as day/month/year.
            periodo_data = ("and ((convert(datetime, " + _nome_colonnaDATA + ",103) between convert(datetime, '" & Replace(CStr(_Valore_data_DA), "'", "''") & "',103) and convert(datetime,'" & Replace(CStr(_Valore_data_A), "'", "''") & "',103)))")
        End If

        ' As above, the query runs only for Stato.tutti; any other value leaves the DataSet empty.
        If stato_stato = Stato.tutti Then

            ' The left and right parts carry no date filter, so their rows come back for every
            ' period; only the inner part is restricted by periodo_data. A single space joins each
            ' select to its group by, so those strings need no leading space.
            comando = New SqlCeCommand("" + select_fromInner + " " + whereInner + " " + periodo_data + " " + groupbyInner + " UNION ALL " + select_fromLeft + " " + groupbyLeft + " UNION ALL " + select_fromRight + " " + groupbyRight + " " + colonna_orderby + "", connessione)
            MioDataAdapter = New SqlCeDataAdapter(comando)
            MioDataAdapter.Fill(MioDataSet, "elenco")
            If colonnacheckbox = True Then
                ' Boolean column added first, with the same naming rule as in the method above.
                Me.MioDataSet.Tables("elenco").Columns.Add(nomeHeader_colonnacheckbox, GetType(System.Boolean), "").SetOrdinal(0)
            End If

        End If
        ' Returns the field's DataSet. When stato_stato is not Stato.tutti it has no tables, so
        ' Tables("elenco") gives Nothing.
        Return MioDataSet


    End Function
#End Region

End Class
