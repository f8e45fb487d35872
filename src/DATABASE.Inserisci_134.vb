Option Strict Off
Option Explicit On
Imports System.Data.SqlServerCe
Partial Public Class DATABASE

    ''' <summary>
    ''' Adds one row to nometabella, writing PARAM_1 through PARAM_134 into the columns named in
    ''' nomeelencocolonne. The list must name exactly 134 columns, in the same order as the values:
    ''' PARAM_1 goes into the first name, PARAM_134 into the last. If the count or order differs,
    ''' the engine rejects the statement or the values land in the wrong columns. Errors from the
    ''' engine are not caught here, so they reach the caller.
    ''' </summary>
    Public Sub Inserisci_134(ByVal nometabella As String, ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, ByVal PARAM_71 As Object, ByVal PARAM_72 As Object, ByVal PARAM_73 As Object, ByVal PARAM_74 As Object, ByVal PARAM_75 As Object, ByVal PARAM_76 As Object, ByVal PARAM_77 As Object, ByVal PARAM_78 As Object, ByVal PARAM_79 As Object, ByVal PARAM_80 As Object, ByVal PARAM_81 As Object, ByVal PARAM_82 As Object, ByVal PARAM_83 As Object, ByVal PARAM_84 As Object, ByVal PARAM_85 As Object, ByVal PARAM_86 As Object, ByVal PARAM_87 As Object, ByVal PARAM_88 As Object, ByVal PARAM_89 As Object, ByVal PARAM_90 As Object, ByVal PARAM_91 As Object, ByVal PARAM_92 As Object, ByVal PARAM_93 As Object, ByVal PARAM_94 As Object, ByVal PARAM_95 As Object, ByVal PARAM_96 As Object, ByVal PARAM_97 As Object, ByVal PARAM_98 As Object, ByVal PARAM_99 As Object, ByVal PARAM_100 As Object, ByVal PARAM_101 As Object, ByVal PARAM_102 As Object, ByVal PARAM_103 As Object, ByVal PARAM_104 As Object, ByVal PARAM_105 As Object, ByVal PARAM_106 As Object, ByVal PARAM_107 As Object, ByVal PARAM_108 As Object, ByVal PARAM_109 As Object, ByVal PARAM_110 As Object, ByVal PARAM_111 As Object, ByVal PARAM_112 As Object, ByVal PARAM_113 As Object, ByVal PARAM_114 As Object, ByVal PARAM_115 As Object, ByVal PARAM_116 As Object, ByVal PARAM_117 As Object, ByVal PARAM_118 As Object, ByVal PARAM_119 As Object, ByVal PARAM_120 As Object, ByVal PARAM_121 As Object, ByVal PARAM_122 As Object, ByVal PARAM_123 As Object, ByVal PARAM_124 As Object, ByVal PARAM_125 As Object, ByVal PARAM_126 As Object, ByVal PARAM_127 As Object, ByVal PARAM_128 As Object, ByVal PARAM_129 As Object, ByVal PARAM_130 As Object, ByVal PARAM_131 As Object, ByVal PARAM_132 As Object, ByVal PARAM_133 As Object, ByVal PARAM_134 As Object)
        ' strsql carries the insert that actually runs: the caller's table name and column list,
        ' followed by 134 fixed placeholders. It becomes the command text only at the end, after
        ' all 134 parameters are on the command. Nothing in this method checks it before the
        ' engine parses it.
        Dim strsql As String
        ' sql holds a select over the same table. It only gives the new SqlCeCommand a starting
        ' text. CommandText is replaced by strsql before ExecuteNonQuery, so this select is never
        ' sent to the engine, and a bad nometabella shows up only when the insert runs.
        Dim sql As String
        ' The table name is joined into the text as written, not passed as a parameter, so it must
        ' already be a valid table name in the database.
        sql = "select * from " & nometabella & ""
        ' A new command is built on every call, so parameters from earlier calls never carry over
        ' into this one.
        If comando IsNot Nothing Then comando.Dispose()
        ' comando is a field of DATABASE, not a local, so it outlives this call. After the insert
        ' runs, or after it throws, the field still holds the insert text and all 134 parameters
        ' until a later call disposes it. Inserisci_135 disposes and replaces the same field. The
        ' command uses connessione as it stands now, and ExecuteNonQuery needs that connection to
        ' be open.
        comando = New SqlCeCommand(sql, connessione)
        ' The table and column names are joined into the SQL text as written. Only the values
        ' travel as parameters. For example, a three-column version would read: insert into T (A,
        ' B, C) values (@PARAM_1, @PARAM_2, @PARAM_3).
        strsql = "insert into " & nometabella & " (" & nomeelencocolonne & ")" & " values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, @PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, @PARAM_70, @PARAM_71, @PARAM_72, @PARAM_73, @PARAM_74, @PARAM_75, @PARAM_76, @PARAM_77, @PARAM_78, @PARAM_79, @PARAM_80, @PARAM_81, @PARAM_82, @PARAM_83, @PARAM_84, @PARAM_85, @PARAM_86, @PARAM_87, @PARAM_88, @PARAM_89, @PARAM_90, @PARAM_91, @PARAM_92, @PARAM_93, @PARAM_94, @PARAM_95, @PARAM_96, @PARAM_97, @PARAM_98, @PARAM_99, @PARAM_100, @PARAM_101, @PARAM_102, @PARAM_103, @PARAM_104, @PARAM_105, @PARAM_106, @PARAM_107, @PARAM_108, @PARAM_109, @PARAM_110, @PARAM_111, @PARAM_112, @PARAM_113, @PARAM_114, @PARAM_115, @PARAM_116, @PARAM_117, @PARAM_118, @PARAM_119, @PARAM_120, @PARAM_121, @PARAM_122, @PARAM_123, @PARAM_124, @PARAM_125, @PARAM_126, @PARAM_127, @PARAM_128, @PARAM_129, @PARAM_130, @PARAM_131, @PARAM_132, @PARAM_133, @PARAM_134)"
        ' Each name must match its placeholder in strsql exactly. A placeholder with no matching
        ' parameter makes execution fail. AddWithValue takes the parameter type from the runtime
        ' type of the value, so the Object arguments must already hold a type the target column
        ' accepts. With Option Strict Off the compiler does not check this. Pass DBNull.Value to
        ' store a database NULL.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' The position of a placeholder in strsql decides which column its value reaches. @PARAM_2
        ' is the second placeholder, so PARAM_2 goes into the second name of nomeelencocolonne.
        ' With a list beginning "A, B, C", it lands in B.
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        ' @PARAM_10 and @PARAM_1 are separate names even though one begins with the other. Each
        ' placeholder in strsql is a whole name and pairs only with the parameter of exactly that
        ' name.
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        comando.Parameters.AddWithValue("@PARAM_12", PARAM_12)
        comando.Parameters.AddWithValue("@PARAM_13", PARAM_13)
        comando.Parameters.AddWithValue("@PARAM_14", PARAM_14)
        comando.Parameters.AddWithValue("@PARAM_15", PARAM_15)
        comando.Parameters.AddWithValue("@PARAM_16", PARAM_16)
        comando.Parameters.AddWithValue("@PARAM_17", PARAM_17)
        ' PARAM_18 pairs with the eighteenth column name. A value whose runtime type cannot become
        ' that column's type is not caught while it is added. It fails only when ExecuteNonQuery
        ' runs, after all 134 parameters are in place.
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
        ' Each argument arrives ByVal as Object. A value type such as an Integer or a Date
        ' therefore reaches AddWithValue boxed and keeps its runtime type, which is the type
        ' @PARAM_34 takes.
        comando.Parameters.AddWithValue("@PARAM_34", PARAM_34)
        comando.Parameters.AddWithValue("@PARAM_35", PARAM_35)
        comando.Parameters.AddWithValue("@PARAM_36", PARAM_36)
        comando.Parameters.AddWithValue("@PARAM_37", PARAM_37)
        comando.Parameters.AddWithValue("@PARAM_38", PARAM_38)
        comando.Parameters.AddWithValue("@PARAM_39", PARAM_39)
        comando.Parameters.AddWithValue("@PARAM_40", PARAM_40)
        comando.Parameters.AddWithValue("@PARAM_41", PARAM_41)
        ' PARAM_42 pairs with the forty-second column name. If the caller passes values in a
        ' different order from the names, no error occurs as long as each value still converts,
        ' and the row is stored with values in the wrong columns.
        comando.Parameters.AddWithValue("@PARAM_42", PARAM_42)
        comando.Parameters.AddWithValue("@PARAM_43", PARAM_43)
        comando.Parameters.AddWithValue("@PARAM_44", PARAM_44)
        comando.Parameters.AddWithValue("@PARAM_45", PARAM_45)
        comando.Parameters.AddWithValue("@PARAM_46", PARAM_46)
        comando.Parameters.AddWithValue("@PARAM_47", PARAM_47)
        comando.Parameters.AddWithValue("@PARAM_48", PARAM_48)
        comando.Parameters.AddWithValue("@PARAM_49", PARAM_49)
        ' PARAM_50 pairs with the fiftieth column name. As a count check, a list of 134 plain
        ' names has 133 commas, the same number that separates the 134 placeholders in strsql. A
        ' list with 132 or 134 commas is off by one.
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
        ' Worked example for @PARAM_68: if the sixty-eighth listed column holds integers and
        ' PARAM_68 is the Integer 68, the row stores 68 there. A String "68" instead gives an
        ' nvarchar parameter, so whether the row goes in then depends on the engine converting it
        ' to the column type.
        comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
        comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
        comando.Parameters.AddWithValue("@PARAM_73", PARAM_73)
        comando.Parameters.AddWithValue("@PARAM_74", PARAM_74)
        comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
        comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
        comando.Parameters.AddWithValue("@PARAM_77", PARAM_77)
        comando.Parameters.AddWithValue("@PARAM_78", PARAM_78)
        comando.Parameters.AddWithValue("@PARAM_79", PARAM_79)
        comando.Parameters.AddWithValue("@PARAM_80", PARAM_80)
        comando.Parameters.AddWithValue("@PARAM_81", PARAM_81)
        comando.Parameters.AddWithValue("@PARAM_82", PARAM_82)
        comando.Parameters.AddWithValue("@PARAM_83", PARAM_83)
        ' PARAM_84 pairs with the eighty-fourth name. Nothing in this method compares the names in
        ' nomeelencocolonne against the table. A misspelled or missing column is reported by the
        ' engine only at ExecuteNonQuery, and then the single insert adds no row.
        comando.Parameters.AddWithValue("@PARAM_84", PARAM_84)
        comando.Parameters.AddWithValue("@PARAM_85", PARAM_85)
        comando.Parameters.AddWithValue("@PARAM_86", PARAM_86)
        comando.Parameters.AddWithValue("@PARAM_87", PARAM_87)
        comando.Parameters.AddWithValue("@PARAM_88", PARAM_88)
        comando.Parameters.AddWithValue("@PARAM_89", PARAM_89)
        comando.Parameters.AddWithValue("@PARAM_90", PARAM_90)
        comando.Parameters.AddWithValue("@PARAM_91", PARAM_91)
        ' The engine checks the whole row at once when ExecuteNonQuery runs. A NOT NULL or key
        ' constraint broken by any one of the 134 values, such as PARAM_92, rejects the entire
        ' insert.
        comando.Parameters.AddWithValue("@PARAM_92", PARAM_92)
        comando.Parameters.AddWithValue("@PARAM_93", PARAM_93)
        comando.Parameters.AddWithValue("@PARAM_94", PARAM_94)
        comando.Parameters.AddWithValue("@PARAM_95", PARAM_95)
        comando.Parameters.AddWithValue("@PARAM_96", PARAM_96)
        comando.Parameters.AddWithValue("@PARAM_97", PARAM_97)
        comando.Parameters.AddWithValue("@PARAM_98", PARAM_98)
        comando.Parameters.AddWithValue("@PARAM_99", PARAM_99)
        ' From here the indices have three digits. @PARAM_100 is still one name: it pairs with
        ' PARAM_100 and with the hundredth column. With a list "C1, ..., C134", this value goes to
        ' C100.
        comando.Parameters.AddWithValue("@PARAM_100", PARAM_100)
        comando.Parameters.AddWithValue("@PARAM_101", PARAM_101)
        comando.Parameters.AddWithValue("@PARAM_102", PARAM_102)
        comando.Parameters.AddWithValue("@PARAM_103", PARAM_103)
        comando.Parameters.AddWithValue("@PARAM_104", PARAM_104)
        comando.Parameters.AddWithValue("@PARAM_105", PARAM_105)
        comando.Parameters.AddWithValue("@PARAM_106", PARAM_106)
        comando.Parameters.AddWithValue("@PARAM_107", PARAM_107)
        comando.Parameters.AddWithValue("@PARAM_108", PARAM_108)
        comando.Parameters.AddWithValue("@PARAM_109", PARAM_109)
        comando.Parameters.AddWithValue("@PARAM_110", PARAM_110)
        comando.Parameters.AddWithValue("@PARAM_111", PARAM_111)
        comando.Parameters.AddWithValue("@PARAM_112", PARAM_112)
        comando.Parameters.AddWithValue("@PARAM_113", PARAM_113)
        comando.Parameters.AddWithValue("@PARAM_114", PARAM_114)
        comando.Parameters.AddWithValue("@PARAM_115", PARAM_115)
        ' Changing the number of columns means changing three things together: the signature, the
        ' placeholders in strsql and these AddWithValue lines. The caller's column list must then
        ' have the same new count.
        comando.Parameters.AddWithValue("@PARAM_116", PARAM_116)
        comando.Parameters.AddWithValue("@PARAM_117", PARAM_117)
        comando.Parameters.AddWithValue("@PARAM_118", PARAM_118)
        comando.Parameters.AddWithValue("@PARAM_119", PARAM_119)
        comando.Parameters.AddWithValue("@PARAM_120", PARAM_120)
        comando.Parameters.AddWithValue("@PARAM_121", PARAM_121)
        comando.Parameters.AddWithValue("@PARAM_122", PARAM_122)
        comando.Parameters.AddWithValue("@PARAM_123", PARAM_123)
        comando.Parameters.AddWithValue("@PARAM_124", PARAM_124)
        comando.Parameters.AddWithValue("@PARAM_125", PARAM_125)
        ' Values are bound as given. No trimming, conversion or null check happens here, so a
        ' String in PARAM_126 reaches the engine exactly as the caller built it.
        comando.Parameters.AddWithValue("@PARAM_126", PARAM_126)
        comando.Parameters.AddWithValue("@PARAM_127", PARAM_127)
        comando.Parameters.AddWithValue("@PARAM_128", PARAM_128)
        comando.Parameters.AddWithValue("@PARAM_129", PARAM_129)
        comando.Parameters.AddWithValue("@PARAM_130", PARAM_130)
        comando.Parameters.AddWithValue("@PARAM_131", PARAM_131)
        comando.Parameters.AddWithValue("@PARAM_132", PARAM_132)
        comando.Parameters.AddWithValue("@PARAM_133", PARAM_133)
        ' @PARAM_134 is the last parameter. The collection now holds 134 entries, one per
        ' placeholder and one per argument, and the command still carries the select text until
        ' the next line swaps it.
        comando.Parameters.AddWithValue("@PARAM_134", PARAM_134)
        ' The parameters added above stay on the command when its text changes, so the insert's
        ' placeholders resolve against them.
        comando.CommandText = strsql
        ' The returned row count is not used. A single successful call adds one row.
        comando.ExecuteNonQuery()
    End Sub

End Class
