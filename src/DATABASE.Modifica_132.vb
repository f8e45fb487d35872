Imports System.data.sqlservercE
Partial Public Class DATABASE


    ''' <summary>
    ''' Updates every row of nometabella whose nomecolonna_where equals nomeoggetto_uguaglianza. It
    ''' sets all 132 columns in one statement, and no pair is ever skipped. Pairs match by number:
    ''' nomecolonnaN receives PARAM_N. The table and column names become part of the SQL text, while
    ''' the values travel as parameters. Nothing is returned, and a failure is shown and then
    ''' thrown to the caller.
    ''' </summary>
    Public Sub modifica_132(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, ByVal nomecolonna54 As String, ByVal PARAM_54 As Object, ByVal nomecolonna55 As String, ByVal PARAM_55 As Object, ByVal nomecolonna56 As String, ByVal PARAM_56 As Object, ByVal nomecolonna57 As String, ByVal PARAM_57 As Object, ByVal nomecolonna58 As String, ByVal PARAM_58 As Object, ByVal nomecolonna59 As String, ByVal PARAM_59 As Object, ByVal nomecolonna60 As String, ByVal PARAM_60 As Object, ByVal nomecolonna61 As String, ByVal PARAM_61 As Object, ByVal nomecolonna62 As String, ByVal PARAM_62 As Object, ByVal nomecolonna63 As String, ByVal PARAM_63 As Object, ByVal nomecolonna64 As String, ByVal PARAM_64 As Object, ByVal nomecolonna65 As String, ByVal PARAM_65 As Object, ByVal nomecolonna66 As String, ByVal PARAM_66 As Object, ByVal nomecolonna67 As String, ByVal PARAM_67 As Object, ByVal nomecolonna68 As String, ByVal PARAM_68 As Object, ByVal nomecolonna69 As String, ByVal PARAM_69 As Object, ByVal nomecolonna70 As String, ByVal PARAM_70 As Object, ByVal nomecolonna71 As String, ByVal PARAM_71 As Object, ByVal nomecolonna72 As String, ByVal PARAM_72 As Object, ByVal nomecolonna73 As String, ByVal PARAM_73 As Object, ByVal nomecolonna74 As String, ByVal PARAM_74 As Object, ByVal nomecolonna75 As String, ByVal PARAM_75 As Object, ByVal nomecolonna76 As String, ByVal PARAM_76 As Object, ByVal nomecolonna77 As String, ByVal PARAM_77 As Object, ByVal nomecolonna78 As String, ByVal PARAM_78 As Object, ByVal nomecolonna79 As String, ByVal PARAM_79 As Object, ByVal nomecolonna80 As String, ByVal PARAM_80 As Object, ByVal nomecolonna81 As String, ByVal PARAM_81 As Object, ByVal nomecolonna82 As String, ByVal PARAM_82 As Object, ByVal nomecolonna83 As String, ByVal PARAM_83 As Object, ByVal nomecolonna84 As String, ByVal PARAM_84 As Object, ByVal nomecolonna85 As String, ByVal PARAM_85 As Object, ByVal nomecolonna86 As String, ByVal PARAM_86 As Object, ByVal nomecolonna87 As String, ByVal PARAM_87 As Object, ByVal nomecolonna88 As String, ByVal PARAM_88 As Object, ByVal nomecolonna89 As String, ByVal PARAM_89 As Object, ByVal nomecolonna90 As String, ByVal PARAM_90 As Object, ByVal nomecolonna91 As String, ByVal PARAM_91 As Object, ByVal nomecolonna92 As String, ByVal PARAM_92 As Object, ByVal nomecolonna93 As String, ByVal PARAM_93 As Object, ByVal nomecolonna94 As String, ByVal PARAM_94 As Object, ByVal nomecolonna95 As String, ByVal PARAM_95 As Object, ByVal nomecolonna96 As String, ByVal PARAM_96 As Object, ByVal nomecolonna97 As String, ByVal PARAM_97 As Object, ByVal nomecolonna98 As String, ByVal PARAM_98 As Object, ByVal nomecolonna99 As String, ByVal PARAM_99 As Object, ByVal nomecolonna100 As String, ByVal PARAM_100 As Object, ByVal nomecolonna101 As String, ByVal PARAM_101 As Object, ByVal nomecolonna102 As String, ByVal PARAM_102 As Object, ByVal nomecolonna103 As String, ByVal PARAM_103 As Object, ByVal nomecolonna104 As String, ByVal PARAM_104 As Object, ByVal nomecolonna105 As String, ByVal PARAM_105 As Object, ByVal nomecolonna106 As String, ByVal PARAM_106 As Object, ByVal nomecolonna107 As String, ByVal PARAM_107 As Object, ByVal nomecolonna108 As String, ByVal PARAM_108 As Object, ByVal nomecolonna109 As String, ByVal PARAM_109 As Object, ByVal nomecolonna110 As String, ByVal PARAM_110 As Object, ByVal nomecolonna111 As String, ByVal PARAM_111 As Object, ByVal nomecolonna112 As String, ByVal PARAM_112 As Object, ByVal nomecolonna113 As String, ByVal PARAM_113 As Object, ByVal nomecolonna114 As String, ByVal PARAM_114 As Object, ByVal nomecolonna115 As String, ByVal PARAM_115 As Object, ByVal nomecolonna116 As String, ByVal PARAM_116 As Object, ByVal nomecolonna117 As String, ByVal PARAM_117 As Object, ByVal nomecolonna118 As String, ByVal PARAM_118 As Object, ByVal nomecolonna119 As String, ByVal PARAM_119 As Object, ByVal nomecolonna120 As String, ByVal PARAM_120 As Object, ByVal nomecolonna121 As String, ByVal PARAM_121 As Object, ByVal nomecolonna122 As String, ByVal PARAM_122 As Object, ByVal nomecolonna123 As String, ByVal PARAM_123 As Object, ByVal nomecolonna124 As String, ByVal PARAM_124 As Object, ByVal nomecolonna125 As String, ByVal PARAM_125 As Object, ByVal nomecolonna126 As String, ByVal PARAM_126 As Object, ByVal nomecolonna127 As String, ByVal PARAM_127 As Object, ByVal nomecolonna128 As String, ByVal PARAM_128 As Object, ByVal nomecolonna129 As String, ByVal PARAM_129 As Object, ByVal nomecolonna130 As String, ByVal PARAM_130 As Object, ByVal nomecolonna131 As String, ByVal PARAM_131 As Object, ByVal nomecolonna132 As String, ByVal PARAM_132 As Object, ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)
        ' Every failure from here on ends in the message box below. This includes a closed or
        ' missing connection, a bad table or column name, or a value the column type rejects.
        Try
            Dim querySelezione As String
            querySelezione = "select * from " & nometabella & ""
            ' A new command is built on each call, so parameters bound by an earlier call through
            ' the shared comando field never carry over. The shared connessione must already be
            ' open, because ExecuteNonQuery throws on a closed connection.
            If comando IsNot Nothing Then comando.Dispose()
            ' The command goes into the shared comando field rather than a local variable. After
            ' the method returns or throws, that field still holds this command with all 133
            ' bindings until the next call disposes it at the step above. The command keeps the
            ' connection object that connessione refers to at this moment. Assigning a different
            ' connection to connessione afterwards does not move a command already built here.
            comando = New SqlCeCommand(querySelezione, connessione)
            ' The update text grows with the names passed in. Without them, the set list alone
            ' takes 1739 characters. Pairs 1 to 9 add 12 each: " = @PARAM_" is 10 characters, plus
            ' one digit and one comma. Pairs 10 to 99 add 13 each, pairs 100 to 131 add 14 each,
            ' and pair 132 adds 13 because it has no trailing comma. "update ", " set ", " where "
            ' and " = @PARAM_WHERE" add 34 more. So a 5-character table, 132 columns of 10
            ' characters and a 2-character key give 1739 + 34 + 5 + 1320 + 2 = 3100 characters.
            Dim queryModifica As String
            ' Names are pasted in exactly as given, so any name that needs brackets must arrive
            ' already bracketed. For example, table "T" with columns "A", "B", … and key "K" gives
            ' "update T set A = @PARAM_1,B = @PARAM_2,… where K = @PARAM_WHERE". Each placeholder
            ' here must match, character for character, a name added to comando.Parameters below;
            ' renaming only one side leaves a placeholder with no value and the statement fails.
            ' All matching rows change, and a key that matches no row changes nothing without
            ' raising an error.
            queryModifica = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47," & nomecolonna48 & " = @PARAM_48," & nomecolonna49 & " = @PARAM_49," & nomecolonna50 & " = @PARAM_50," & nomecolonna51 & " = @PARAM_51," & nomecolonna52 & " = @PARAM_52," & nomecolonna53 & " = @PARAM_53," & nomecolonna54 & " = @PARAM_54," & nomecolonna55 & " = @PARAM_55," & nomecolonna56 & " = @PARAM_56," & nomecolonna57 & " = @PARAM_57," & nomecolonna58 & " = @PARAM_58," & nomecolonna59 & " = @PARAM_59," & nomecolonna60 & " = @PARAM_60," & nomecolonna61 & " = @PARAM_61," & nomecolonna62 & " = @PARAM_62," & nomecolonna63 & " = @PARAM_63," & nomecolonna64 & " = @PARAM_64," & nomecolonna65 & " = @PARAM_65," & nomecolonna66 & " = @PARAM_66," & nomecolonna67 & " = @PARAM_67," & nomecolonna68 & " = @PARAM_68," & nomecolonna69 & " = @PARAM_69," & nomecolonna70 & " = @PARAM_70," & nomecolonna71 & " = @PARAM_71," & nomecolonna72 & " = @PARAM_72," & nomecolonna73 & " = @PARAM_73," & nomecolonna74 & " = @PARAM_74," & nomecolonna75 & " = @PARAM_75," & nomecolonna76 & " = @PARAM_76," & nomecolonna77 & " = @PARAM_77," & nomecolonna78 & " = @PARAM_78," & nomecolonna79 & " = @PARAM_79," & nomecolonna80 & " = @PARAM_80," & nomecolonna81 & " = @PARAM_81," & nomecolonna82 & " = @PARAM_82," & nomecolonna83 & " = @PARAM_83," & nomecolonna84 & " = @PARAM_84," & nomecolonna85 & " = @PARAM_85," & nomecolonna86 & " = @PARAM_86," & nomecolonna87 & " = @PARAM_87," & nomecolonna88 & " = @PARAM_88," & nomecolonna89 & " = @PARAM_89," & nomecolonna90 & " = @PARAM_90," & nomecolonna91 & " = @PARAM_91," & nomecolonna92 & " = @PARAM_92," & nomecolonna93 & " = @PARAM_93," & nomecolonna94 & " = @PARAM_94," & nomecolonna95 & " = @PARAM_95," & nomecolonna96 & " = @PARAM_96," & nomecolonna97 & " = @PARAM_97," & nomecolonna98 & " = @PARAM_98," & nomecolonna99 & " = @PARAM_99," & nomecolonna100 & " = @PARAM_100," & nomecolonna101 & " = @PARAM_101," & nomecolonna102 & " = @PARAM_102," & nomecolonna103 & " = @PARAM_103," & nomecolonna104 & " = @PARAM_104," & nomecolonna105 & " = @PARAM_105," & nomecolonna106 & " = @PARAM_106," & nomecolonna107 & " = @PARAM_107," & nomecolonna108 & " = @PARAM_108," & nomecolonna109 & " = @PARAM_109," & nomecolonna110 & " = @PARAM_110," & nomecolonna111 & " = @PARAM_111," & nomecolonna112 & " = @PARAM_112," & nomecolonna113 & " = @PARAM_113," & nomecolonna114 & " = @PARAM_114," & nomecolonna115 & " = @PARAM_115," & nomecolonna116 & " = @PARAM_116," & nomecolonna117 & " = @PARAM_117," & nomecolonna118 & " = @PARAM_118," & nomecolonna119 & " = @PARAM_119," & nomecolonna120 & " = @PARAM_120," & nomecolonna121 & " = @PARAM_121," & nomecolonna122 & " = @PARAM_122," & nomecolonna123 & " = @PARAM_123," & nomecolonna124 & " = @PARAM_124," & nomecolonna125 & " = @PARAM_125," & nomecolonna126 & " = @PARAM_126," & nomecolonna127 & " = @PARAM_127," & nomecolonna128 & " = @PARAM_128," & nomecolonna129 & " = @PARAM_129," & nomecolonna130 & " = @PARAM_130," & nomecolonna131 & " = @PARAM_131," & nomecolonna132 & " = @PARAM_132 where " & nomecolonna_where & " = @PARAM_WHERE"
            ' AddWithValue takes the parameter type from the runtime type of each value. The value
            ' passed must therefore convert to the type of its target column, or the statement
            ' fails when it executes.
            comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
            ' The bindings run from 1 to 132 in the same order as the assignments in the set list,
            ' and the key comes last. The shared number in the argument name, the placeholder and
            ' the name string is the only thing that ties a column to its value. Nothing here
            ' compares a value with the column it lands in. So a value meant for nomecolonna6 but
            ' passed as PARAM_5 is written into nomecolonna5 without complaint, as long as its
            ' type still converts.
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
            ' The text names all 132 columns, and each placeholder needs a binding, so there is no
            ' way to update fewer columns. A caller that wants one column to keep its stored value
            ' has to read that value first and pass it back in the matching slot. Any other value
            ' overwrites that column in every row that matches the key.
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
            ' Values are sent apart from the text. A string value holding quotes, commas or a word
            ' such as where is stored as those characters and does not change the shape of the
            ' statement. Only the table, column and key-column names shape the text itself.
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
            ' From here on the placeholders have three digits. In the text, each placeholder ends
            ' at the comma after it, or at the space before where for the last one. That is why
            ' @PARAM_1, @PARAM_10 and @PARAM_100 appear as separate names even though each begins
            ' like the next. The name strings in these calls must keep exactly the same spelling,
            ' including the leading @.
            comando.Parameters.AddWithValue("@PARAM_65", PARAM_65)
            comando.Parameters.AddWithValue("@PARAM_66", PARAM_66)
            comando.Parameters.AddWithValue("@PARAM_67", PARAM_67)
            comando.Parameters.AddWithValue("@PARAM_68", PARAM_68)
            comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
            comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
            comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
            comando.Parameters.AddWithValue("@PARAM_72", PARAM_72)
            comando.Parameters.AddWithValue("@PARAM_73", PARAM_73)
            comando.Parameters.AddWithValue("@PARAM_74", PARAM_74)
            ' A key column that is also among the set columns is updated in this same statement.
            ' The where clause tests each row's stored values before the change. So rows are
            ' chosen by their old key and then receive the new key from that column's PARAM slot.
            comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
            comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
            comando.Parameters.AddWithValue("@PARAM_77", PARAM_77)
            comando.Parameters.AddWithValue("@PARAM_78", PARAM_78)
            comando.Parameters.AddWithValue("@PARAM_79", PARAM_79)
            comando.Parameters.AddWithValue("@PARAM_80", PARAM_80)
            comando.Parameters.AddWithValue("@PARAM_81", PARAM_81)
            comando.Parameters.AddWithValue("@PARAM_82", PARAM_82)
            comando.Parameters.AddWithValue("@PARAM_83", PARAM_83)
            comando.Parameters.AddWithValue("@PARAM_84", PARAM_84)
            comando.Parameters.AddWithValue("@PARAM_85", PARAM_85)
            comando.Parameters.AddWithValue("@PARAM_86", PARAM_86)
            comando.Parameters.AddWithValue("@PARAM_87", PARAM_87)
            comando.Parameters.AddWithValue("@PARAM_88", PARAM_88)
            comando.Parameters.AddWithValue("@PARAM_89", PARAM_89)
            comando.Parameters.AddWithValue("@PARAM_90", PARAM_90)
            comando.Parameters.AddWithValue("@PARAM_91", PARAM_91)
            comando.Parameters.AddWithValue("@PARAM_92", PARAM_92)
            comando.Parameters.AddWithValue("@PARAM_93", PARAM_93)
            comando.Parameters.AddWithValue("@PARAM_94", PARAM_94)
            comando.Parameters.AddWithValue("@PARAM_95", PARAM_95)
            comando.Parameters.AddWithValue("@PARAM_96", PARAM_96)
            ' Changing the number of pairs means editing three places together: the method's
            ' parameter list, the comma-separated assignments in queryModifica, and these
            ' AddWithValue lines. In the assignments, the last one before where takes no comma. If
            ' the three places fall out of step, a placeholder can be left without a value.
            comando.Parameters.AddWithValue("@PARAM_97", PARAM_97)
            comando.Parameters.AddWithValue("@PARAM_98", PARAM_98)
            comando.Parameters.AddWithValue("@PARAM_99", PARAM_99)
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
            ' Each value argument is read only once, here, when its binding is created.
            ' queryModifica is built from the names alone. Two calls with the same names therefore
            ' produce identical text and differ only in their bindings.
            comando.Parameters.AddWithValue("@PARAM_115", PARAM_115)
            comando.Parameters.AddWithValue("@PARAM_116", PARAM_116)
            comando.Parameters.AddWithValue("@PARAM_117", PARAM_117)
            comando.Parameters.AddWithValue("@PARAM_118", PARAM_118)
            comando.Parameters.AddWithValue("@PARAM_119", PARAM_119)
            comando.Parameters.AddWithValue("@PARAM_120", PARAM_120)
            comando.Parameters.AddWithValue("@PARAM_121", PARAM_121)
            comando.Parameters.AddWithValue("@PARAM_122", PARAM_122)
            comando.Parameters.AddWithValue("@PARAM_123", PARAM_123)
            comando.Parameters.AddWithValue("@PARAM_124", PARAM_124)
            ' The signature holds 132 names and 132 values plus the table name, the key column and
            ' the key value, 267 parameters in all. A call that passes them by position must keep
            ' this exact sequence. The table comes first, then name and value for each number, and
            ' the key column and key value come last.
            comando.Parameters.AddWithValue("@PARAM_125", PARAM_125)
            comando.Parameters.AddWithValue("@PARAM_126", PARAM_126)
            comando.Parameters.AddWithValue("@PARAM_127", PARAM_127)
            comando.Parameters.AddWithValue("@PARAM_128", PARAM_128)
            comando.Parameters.AddWithValue("@PARAM_129", PARAM_129)
            comando.Parameters.AddWithValue("@PARAM_130", PARAM_130)
            comando.Parameters.AddWithValue("@PARAM_131", PARAM_131)
            ' After this call the collection holds 132 entries, one per set placeholder. The key
            ' binding that follows brings it to 133, which matches the 132 placeholders in the set
            ' list plus the one in the where clause.
            comando.Parameters.AddWithValue("@PARAM_132", PARAM_132)
            ' The key value gets a name of its own, so it cannot clash with any of the 132 set
            ' values even when the key column is also one of the columns being set.
            comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
            ' The update text is assigned only after the parameters are bound. Changing
            ' CommandText does not clear the Parameters collection, so every binding above still
            ' applies to this statement.
            comando.CommandText = queryModifica
            ' The count of affected rows is discarded, so zero and many rows look the same to the
            ' caller.
            comando.ExecuteNonQuery()
        Catch ex As Exception
            ' The exception is rethrown after the box, so the caller does not carry on as though
            ' the update had succeeded. ex.ToString shows the full message with its stack trace.
            MsgBox(ex.ToString)
            ' A bare Throw rethrows the caught exception with its original type and stack trace. A
            ' caller can therefore still catch a SqlCeException raised by the provider, rather
            ' than a wrapped one. The throw runs only after the message box is closed, because
            ' MsgBox waits for the user, so the caller is held up until then. The comando field
            ' still holds the failed command and its bindings at this point.
            Throw
        End Try
    End Sub


End Class
