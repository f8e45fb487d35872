Partial Public Class DATABASE
    ''' <summary>
    ''' Inserts one row into nometabella, putting PARAM_1 into the first column named in
    ''' nomeelencocolonne, PARAM_2 into the second, and so on through PARAM_226. The column list
    ''' must therefore name exactly 226 columns, in the same order the values are passed. Every
    ''' value is typed Object, so the compiler checks no types; a mismatch only shows up when the
    ''' insert runs.
    ''' </summary>
    Public Sub Inserisci_226(ByVal nometabella As String, _
                              ByVal nomeelencocolonne As String, ByVal PARAM_1 As Object, ByVal PARAM_2 As Object, ByVal PARAM_3 As Object, ByVal PARAM_4 As Object, _
                               ByVal PARAM_5 As Object, ByVal PARAM_6 As Object, ByVal PARAM_7 As Object, ByVal PARAM_8 As Object, ByVal PARAM_9 As Object, ByVal PARAM_10 As Object, _
                               ByVal PARAM_11 As Object, ByVal PARAM_12 As Object, ByVal PARAM_13 As Object, ByVal PARAM_14 As Object, ByVal PARAM_15 As Object, ByVal PARAM_16 As Object, _
                               ByVal PARAM_17 As Object, ByVal PARAM_18 As Object, ByVal PARAM_19 As Object, ByVal PARAM_20 As Object, ByVal PARAM_21 As Object, ByVal PARAM_22 As Object, _
                               ByVal PARAM_23 As Object, ByVal PARAM_24 As Object, ByVal PARAM_25 As Object, ByVal PARAM_26 As Object, ByVal PARAM_27 As Object, ByVal PARAM_28 As Object, _
                               ByVal PARAM_29 As Object, ByVal PARAM_30 As Object, ByVal PARAM_31 As Object, ByVal PARAM_32 As Object, ByVal PARAM_33 As Object, ByVal PARAM_34 As Object, _
                               ByVal PARAM_35 As Object, ByVal PARAM_36 As Object, ByVal PARAM_37 As Object, ByVal PARAM_38 As Object, ByVal PARAM_39 As Object, ByVal PARAM_40 As Object, _
                               ByVal PARAM_41 As Object, ByVal PARAM_42 As Object, ByVal PARAM_43 As Object, ByVal PARAM_44 As Object, ByVal PARAM_45 As Object, ByVal PARAM_46 As Object, _
                               ByVal PARAM_47 As Object, ByVal PARAM_48 As Object, ByVal PARAM_49 As Object, ByVal PARAM_50 As Object, ByVal PARAM_51 As Object, ByVal PARAM_52 As Object, _
                               ByVal PARAM_53 As Object, ByVal PARAM_54 As Object, ByVal PARAM_55 As Object, ByVal PARAM_56 As Object, ByVal PARAM_57 As Object, ByVal PARAM_58 As Object, _
                               ByVal PARAM_59 As Object, ByVal PARAM_60 As Object, ByVal PARAM_61 As Object, ByVal PARAM_62 As Object, ByVal PARAM_63 As Object, ByVal PARAM_64 As Object, _
                               ByVal PARAM_65 As Object, ByVal PARAM_66 As Object, ByVal PARAM_67 As Object, ByVal PARAM_68 As Object, ByVal PARAM_69 As Object, ByVal PARAM_70 As Object, _
                               ByVal PARAM_71 As Object, ByVal PARAM_72 As Object, ByVal PARAM_73 As Object, ByVal PARAM_74 As Object, ByVal PARAM_75 As Object, ByVal PARAM_76 As Object, _
                               ByVal PARAM_77 As Object, ByVal PARAM_78 As Object, ByVal PARAM_79 As Object, ByVal PARAM_80 As Object, ByVal PARAM_81 As Object, ByVal PARAM_82 As Object, _
                               ByVal PARAM_83 As Object, ByVal PARAM_84 As Object, ByVal PARAM_85 As Object, ByVal PARAM_86 As Object, ByVal PARAM_87 As Object, ByVal PARAM_88 As Object, _
                               ByVal PARAM_89 As Object, ByVal PARAM_90 As Object, ByVal PARAM_91 As Object, ByVal PARAM_92 As Object, ByVal PARAM_93 As Object, ByVal PARAM_94 As Object, _
                               ByVal PARAM_95 As Object, ByVal PARAM_96 As Object, ByVal PARAM_97 As Object, ByVal PARAM_98 As Object, ByVal PARAM_99 As Object, ByVal PARAM_100 As Object, _
                               ByVal PARAM_101 As Object, ByVal PARAM_102 As Object, ByVal PARAM_103 As Object, ByVal PARAM_104 As Object, ByVal PARAM_105 As Object, ByVal PARAM_106 As Object, _
                               ByVal PARAM_107 As Object, ByVal PARAM_108 As Object, ByVal PARAM_109 As Object, ByVal PARAM_110 As Object, ByVal PARAM_111 As Object, ByVal PARAM_112 As Object, _
                               ByVal PARAM_113 As Object, ByVal PARAM_114 As Object, ByVal PARAM_115 As Object, ByVal PARAM_116 As Object, ByVal PARAM_117 As Object, ByVal PARAM_118 As Object, _
                               ByVal PARAM_119 As Object, ByVal PARAM_120 As Object, ByVal PARAM_121 As Object, ByVal PARAM_122 As Object, ByVal PARAM_123 As Object, ByVal PARAM_124 As Object, _
                               ByVal PARAM_125 As Object, ByVal PARAM_126 As Object, ByVal PARAM_127 As Object, ByVal PARAM_128 As Object, ByVal PARAM_129 As Object, ByVal PARAM_130 As Object, _
                               ByVal PARAM_131 As Object, ByVal PARAM_132 As Object, ByVal PARAM_133 As Object, ByVal PARAM_134 As Object, ByVal PARAM_135 As Object, ByVal PARAM_136 As Object, _
                               ByVal PARAM_137 As Object, ByVal PARAM_138 As Object, ByVal PARAM_139 As Object, ByVal PARAM_140 As Object, ByVal PARAM_141 As Object, ByVal PARAM_142 As Object, _
                               ByVal PARAM_143 As Object, ByVal PARAM_144 As Object, ByVal PARAM_145 As Object, ByVal PARAM_146 As Object, ByVal PARAM_147 As Object, ByVal PARAM_148 As Object, _
                               ByVal PARAM_149 As Object, ByVal PARAM_150 As Object, ByVal PARAM_151 As Object, ByVal PARAM_152 As Object, ByVal PARAM_153 As Object, ByVal PARAM_154 As Object, _
                               ByVal PARAM_155 As Object, ByVal PARAM_156 As Object, ByVal PARAM_157 As Object, ByVal PARAM_158 As Object, ByVal PARAM_159 As Object, ByVal PARAM_160 As Object, _
                               ByVal PARAM_161 As Object, ByVal PARAM_162 As Object, ByVal PARAM_163 As Object, ByVal PARAM_164 As Object, ByVal PARAM_165 As Object, ByVal PARAM_166 As Object, _
                               ByVal PARAM_167 As Object, ByVal PARAM_168 As Object, ByVal PARAM_169 As Object, ByVal PARAM_170 As Object, ByVal PARAM_171 As Object, ByVal PARAM_172 As Object, _
                               ByVal PARAM_173 As Object, ByVal PARAM_174 As Object, ByVal PARAM_175 As Object, ByVal PARAM_176 As Object, ByVal PARAM_177 As Object, ByVal PARAM_178 As Object, _
                               ByVal PARAM_179 As Object, ByVal PARAM_180 As Object, ByVal PARAM_181 As Object, ByVal PARAM_182 As Object, ByVal PARAM_183 As Object, ByVal PARAM_184 As Object, _
                               ByVal PARAM_185 As Object, ByVal PARAM_186 As Object, ByVal PARAM_187 As Object, ByVal PARAM_188 As Object, ByVal PARAM_189 As Object, ByVal PARAM_190 As Object, _
                               ByVal PARAM_191 As Object, ByVal PARAM_192 As Object, ByVal PARAM_193 As Object, ByVal PARAM_194 As Object, ByVal PARAM_195 As Object, ByVal PARAM_196 As Object, _
                               ByVal PARAM_197 As Object, ByVal PARAM_198 As Object, ByVal PARAM_199 As Object, ByVal PARAM_200 As Object, ByVal PARAM_201 As Object, ByVal PARAM_202 As Object, _
                               ByVal PARAM_203 As Object, ByVal PARAM_204 As Object, ByVal PARAM_205 As Object, ByVal PARAM_206 As Object, ByVal PARAM_207 As Object, ByVal PARAM_208 As Object, _
                               ByVal PARAM_209 As Object, ByVal PARAM_210 As Object, ByVal PARAM_211 As Object, ByVal PARAM_212 As Object, ByVal PARAM_213 As Object, ByVal PARAM_214 As Object, _
                               ByVal PARAM_215 As Object, ByVal PARAM_216 As Object, ByVal PARAM_217 As Object, ByVal PARAM_218 As Object, ByVal PARAM_219 As Object, ByVal PARAM_220 As Object, _
                               ByVal PARAM_221 As Object, ByVal PARAM_222 As Object, ByVal PARAM_223 As Object, ByVal PARAM_224 As Object, ByVal PARAM_225 As Object, _
                               ByVal PARAM_226 As Object)
        ' comando is created with this select text, but CommandText is replaced by sqlinsert
        ' before ExecuteNonQuery, so only the insert statement is executed here. nometabella goes
        ' into both strings unchanged, so a table name that needs brackets must arrive with them
        ' already in place.
        Dim sql As String = "select * from " & nometabella & ""
        ' comando is a class-level field, not a local, so each call replaces whatever command it
        ' held before. Any other member that reads comando afterwards sees this insert command and
        ' its 226 parameters. connessione is used as it stands and is never opened or closed here,
        ' so it must already be open before this method is called.
        If comando IsNot Nothing Then comando.Dispose()
        ' The constructor only records the text and the connection. Whether connessione is open is
        ' not checked until ExecuteNonQuery runs at the end. Nothing disposes this command before
        ' the method returns, so it and its 226 parameters remain in comando until a later call
        ' disposes it.
        comando = New System.Data.SqlServerCe.SqlCeCommand(sql, connessione)
        ' The table name and the column list are joined into the SQL text exactly as given, so
        ' they must already be valid SQL for the target table. Only the values travel as
        ' parameters. For example, a column list of "a, b, c" against these 226 placeholders is
        ' rejected by the engine, because the column count and the value count differ.
        Dim sqlinsert As String = "insert into " & nometabella & " (" & nomeelencocolonne & ")" & _
         " values (@PARAM_1, @PARAM_2, @PARAM_3, @PARAM_4, @PARAM_5, @PARAM_6, @PARAM_7, @PARAM_8, @PARAM_9, @PARAM_10, @PARAM_11, @PARAM_12, @PARAM_13, @PARAM_14, @PARAM_15, @PARAM_16, @PARAM_17, @PARAM_18, @PARAM_19, @PARAM_20, @PARAM_21, @PARAM_22, @PARAM_23, @PARAM_24, @PARAM_25, @PARAM_26, @PARAM_27, @PARAM_28, @PARAM_29, @PARAM_30, @PARAM_31, @PARAM_32, @PARAM_33, @PARAM_34, @PARAM_35, @PARAM_36, @PARAM_37, @PARAM_38, @PARAM_39, @PARAM_40, @PARAM_41, @PARAM_42, @PARAM_43, @PARAM_44, @PARAM_45, @PARAM_46, @PARAM_47, @PARAM_48, @PARAM_49, @PARAM_50, @PARAM_51, @PARAM_52, @PARAM_53, @PARAM_54, @PARAM_55, @PARAM_56, @PARAM_57, @PARAM_58, @PARAM_59, @PARAM_60, @PARAM_61, @PARAM_62, @PARAM_63, @PARAM_64, @PARAM_65, @PARAM_66, @PARAM_67, @PARAM_68, @PARAM_69, @PARAM_70, @PARAM_71, @PARAM_72, @PARAM_73, @PARAM_74, @PARAM_75, @PARAM_76, @PARAM_77, @PARAM_78, @PARAM_79, @PARAM_80, @PARAM_81, @PARAM_82, @PARAM_83, @PARAM_84, @PARAM_85, @PARAM_86, @PARAM_87, @PARAM_88, @PARAM_89, @PARAM_90, @PARAM_91, @PARAM_92, @PARAM_93, @PARAM_94, @PARAM_95, @PARAM_96, @PARAM_97, @PARAM_98, @PARAM_99, @PARAM_100, @PARAM_101, @PARAM_102, @PARAM_103, @PARAM_104, @PARAM_105, @PARAM_106, @PARAM_107, @PARAM_108, @PARAM_109, @PARAM_110, @PARAM_111, @PARAM_112, @PARAM_113, @PARAM_114, @PARAM_115, @PARAM_116, @PARAM_117, @PARAM_118, @PARAM_119, @PARAM_120, @PARAM_121, @PARAM_122, @PARAM_123, @PARAM_124, @PARAM_125, @PARAM_126, @PARAM_127, @PARAM_128, @PARAM_129, @PARAM_130, @PARAM_131, @PARAM_132, @PARAM_133, @PARAM_134, @PARAM_135, @PARAM_136, @PARAM_137, @PARAM_138, @PARAM_139, @PARAM_140, @PARAM_141, @PARAM_142, @PARAM_143, @PARAM_144, @PARAM_145, @PARAM_146, @PARAM_147, @PARAM_148, @PARAM_149, @PARAM_150, @PARAM_151, @PARAM_152, @PARAM_153, @PARAM_154, @PARAM_155, @PARAM_156, @PARAM_157, @PARAM_158, @PARAM_159, @PARAM_160, @PARAM_161, @PARAM_162, @PARAM_163, @PARAM_164, @PARAM_165, @PARAM_166, @PARAM_167, @PARAM_168, @PARAM_169, @PARAM_170, @PARAM_171, @PARAM_172, @PARAM_173, @PARAM_174, @PARAM_175, @PARAM_176, @PARAM_177, @PARAM_178, @PARAM_179, @PARAM_180, @PARAM_181, @PARAM_182, @PARAM_183, @PARAM_184, @PARAM_185, @PARAM_186, @PARAM_187, @PARAM_188, @PARAM_189, @PARAM_190, @PARAM_191, @PARAM_192, @PARAM_193, @PARAM_194, @PARAM_195, @PARAM_196, @PARAM_197, @PARAM_198, @PARAM_199, @PARAM_200, @PARAM_201, @PARAM_202, @PARAM_203, @PARAM_204, @PARAM_205, @PARAM_206, @PARAM_207, @PARAM_208, @PARAM_209, @PARAM_210, @PARAM_211, @PARAM_212, @PARAM_213, @PARAM_214, @PARAM_215, @PARAM_216, @PARAM_217, @PARAM_218, @PARAM_219, @PARAM_220, @PARAM_221, @PARAM_222, @PARAM_223, @PARAM_224, @PARAM_225, @PARAM_226)"
        ' Each placeholder @PARAM_n in the VALUES list must have a parameter added under exactly
        ' the same name. If one is renamed, dropped or added twice, the values list and the
        ' parameter collection no longer match and execution fails. AddWithValue takes the SQL
        ' type from the runtime type of each value, so a value must be of a .NET type that
        ' converts to its column's type.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' The parameter object returned by AddWithValue is not kept, so none of the 226 parameters
        ' gets an explicit type, size or precision. A Double argument therefore binds as a
        ' floating-point value and a Guid as a unique identifier, whatever type the target column
        ' was declared with.
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        ' Value types reach this call boxed, because every argument is declared Object. A Short
        ' passed for a column declared int still binds as a Short-typed value, and the widening to
        ' int is left to the engine.
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        ' @PARAM_12 pairs with the twelfth name in nomeelencocolonne, the one after the eleventh
        ' comma in a plain comma-separated list. If a value lands in the wrong column, look for a
        ' name that is missing or extra somewhere before that position in the list.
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
        ' Every insert supplies all 226 values, so a column cannot be skipped to let its default
        ' apply. Passing DBNull.Value for a named column stores NULL there, because an explicit
        ' column list overrides the default.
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
        ' Values with quotes, percent signs or commas, such as it's or 50%, are sent as parameter
        ' data and never enter the SQL text, so no escaping is needed. Only the table name and the
        ' column list are spliced into the statement.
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
        ' An identity column does not belong in nomeelencocolonne. The engine rejects an explicit
        ' value for it unless it has been told to accept one, so the 226 names must all be columns
        ' that take supplied values.
        comando.Parameters.AddWithValue("@PARAM_62", PARAM_62)
        comando.Parameters.AddWithValue("@PARAM_63", PARAM_63)
        comando.Parameters.AddWithValue("@PARAM_64", PARAM_64)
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
        comando.Parameters.AddWithValue("@PARAM_75", PARAM_75)
        comando.Parameters.AddWithValue("@PARAM_76", PARAM_76)
        comando.Parameters.AddWithValue("@PARAM_77", PARAM_77)
        comando.Parameters.AddWithValue("@PARAM_78", PARAM_78)
        comando.Parameters.AddWithValue("@PARAM_79", PARAM_79)
        ' Adding parameters does not contact the database. A conversion, column-name or connection
        ' problem surfaces only at ExecuteNonQuery, once all 226 values are bound. After such a
        ' failure, comando keeps the command that was built here.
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
        comando.Parameters.AddWithValue("@PARAM_115", PARAM_115)
        comando.Parameters.AddWithValue("@PARAM_116", PARAM_116)
        comando.Parameters.AddWithValue("@PARAM_117", PARAM_117)
        comando.Parameters.AddWithValue("@PARAM_118", PARAM_118)
        comando.Parameters.AddWithValue("@PARAM_119", PARAM_119)
        ' A count that matches does not prove the order is right. With the 120th and 121st names
        ' swapped, PARAM_120 is written to the 121st column and PARAM_121 to the 120th. The insert
        ' still succeeds if both values convert to their new columns' types.
        comando.Parameters.AddWithValue("@PARAM_120", PARAM_120)
        comando.Parameters.AddWithValue("@PARAM_121", PARAM_121)
        comando.Parameters.AddWithValue("@PARAM_122", PARAM_122)
        comando.Parameters.AddWithValue("@PARAM_123", PARAM_123)
        comando.Parameters.AddWithValue("@PARAM_124", PARAM_124)
        comando.Parameters.AddWithValue("@PARAM_125", PARAM_125)
        comando.Parameters.AddWithValue("@PARAM_126", PARAM_126)
        comando.Parameters.AddWithValue("@PARAM_127", PARAM_127)
        comando.Parameters.AddWithValue("@PARAM_128", PARAM_128)
        comando.Parameters.AddWithValue("@PARAM_129", PARAM_129)
        comando.Parameters.AddWithValue("@PARAM_130", PARAM_130)
        comando.Parameters.AddWithValue("@PARAM_131", PARAM_131)
        comando.Parameters.AddWithValue("@PARAM_132", PARAM_132)
        comando.Parameters.AddWithValue("@PARAM_133", PARAM_133)
        comando.Parameters.AddWithValue("@PARAM_134", PARAM_134)
        comando.Parameters.AddWithValue("@PARAM_135", PARAM_135)
        comando.Parameters.AddWithValue("@PARAM_136", PARAM_136)
        comando.Parameters.AddWithValue("@PARAM_137", PARAM_137)
        comando.Parameters.AddWithValue("@PARAM_138", PARAM_138)
        comando.Parameters.AddWithValue("@PARAM_139", PARAM_139)
        comando.Parameters.AddWithValue("@PARAM_140", PARAM_140)
        comando.Parameters.AddWithValue("@PARAM_141", PARAM_141)
        comando.Parameters.AddWithValue("@PARAM_142", PARAM_142)
        comando.Parameters.AddWithValue("@PARAM_143", PARAM_143)
        comando.Parameters.AddWithValue("@PARAM_144", PARAM_144)
        comando.Parameters.AddWithValue("@PARAM_145", PARAM_145)
        comando.Parameters.AddWithValue("@PARAM_146", PARAM_146)
        comando.Parameters.AddWithValue("@PARAM_147", PARAM_147)
        comando.Parameters.AddWithValue("@PARAM_148", PARAM_148)
        comando.Parameters.AddWithValue("@PARAM_149", PARAM_149)
        comando.Parameters.AddWithValue("@PARAM_150", PARAM_150)
        comando.Parameters.AddWithValue("@PARAM_151", PARAM_151)
        comando.Parameters.AddWithValue("@PARAM_152", PARAM_152)
        comando.Parameters.AddWithValue("@PARAM_153", PARAM_153)
        comando.Parameters.AddWithValue("@PARAM_154", PARAM_154)
        comando.Parameters.AddWithValue("@PARAM_155", PARAM_155)
        comando.Parameters.AddWithValue("@PARAM_156", PARAM_156)
        comando.Parameters.AddWithValue("@PARAM_157", PARAM_157)
        comando.Parameters.AddWithValue("@PARAM_158", PARAM_158)
        comando.Parameters.AddWithValue("@PARAM_159", PARAM_159)
        ' Suppose one name before position 160 is dropped and one extra name is added later. The
        ' list still holds 226 names and passes the engine's count check, yet PARAM_160 is stored
        ' in the column that was meant for PARAM_161.
        comando.Parameters.AddWithValue("@PARAM_160", PARAM_160)
        comando.Parameters.AddWithValue("@PARAM_161", PARAM_161)
        comando.Parameters.AddWithValue("@PARAM_162", PARAM_162)
        comando.Parameters.AddWithValue("@PARAM_163", PARAM_163)
        comando.Parameters.AddWithValue("@PARAM_164", PARAM_164)
        comando.Parameters.AddWithValue("@PARAM_165", PARAM_165)
        comando.Parameters.AddWithValue("@PARAM_166", PARAM_166)
        comando.Parameters.AddWithValue("@PARAM_167", PARAM_167)
        comando.Parameters.AddWithValue("@PARAM_168", PARAM_168)
        comando.Parameters.AddWithValue("@PARAM_169", PARAM_169)
        comando.Parameters.AddWithValue("@PARAM_170", PARAM_170)
        comando.Parameters.AddWithValue("@PARAM_171", PARAM_171)
        comando.Parameters.AddWithValue("@PARAM_172", PARAM_172)
        comando.Parameters.AddWithValue("@PARAM_173", PARAM_173)
        comando.Parameters.AddWithValue("@PARAM_174", PARAM_174)
        comando.Parameters.AddWithValue("@PARAM_175", PARAM_175)
        comando.Parameters.AddWithValue("@PARAM_176", PARAM_176)
        comando.Parameters.AddWithValue("@PARAM_177", PARAM_177)
        comando.Parameters.AddWithValue("@PARAM_178", PARAM_178)
        comando.Parameters.AddWithValue("@PARAM_179", PARAM_179)
        ' Lengths and ranges are not checked before the insert. A 300-character string for a
        ' shorter column, or a value too large for its numeric column, is passed through as given,
        ' and the engine decides the outcome.
        comando.Parameters.AddWithValue("@PARAM_180", PARAM_180)
        comando.Parameters.AddWithValue("@PARAM_181", PARAM_181)
        comando.Parameters.AddWithValue("@PARAM_182", PARAM_182)
        comando.Parameters.AddWithValue("@PARAM_183", PARAM_183)
        comando.Parameters.AddWithValue("@PARAM_184", PARAM_184)
        comando.Parameters.AddWithValue("@PARAM_185", PARAM_185)
        comando.Parameters.AddWithValue("@PARAM_186", PARAM_186)
        comando.Parameters.AddWithValue("@PARAM_187", PARAM_187)
        comando.Parameters.AddWithValue("@PARAM_188", PARAM_188)
        comando.Parameters.AddWithValue("@PARAM_189", PARAM_189)
        comando.Parameters.AddWithValue("@PARAM_190", PARAM_190)
        comando.Parameters.AddWithValue("@PARAM_191", PARAM_191)
        comando.Parameters.AddWithValue("@PARAM_192", PARAM_192)
        comando.Parameters.AddWithValue("@PARAM_193", PARAM_193)
        comando.Parameters.AddWithValue("@PARAM_194", PARAM_194)
        comando.Parameters.AddWithValue("@PARAM_195", PARAM_195)
        comando.Parameters.AddWithValue("@PARAM_196", PARAM_196)
        comando.Parameters.AddWithValue("@PARAM_197", PARAM_197)
        comando.Parameters.AddWithValue("@PARAM_198", PARAM_198)
        comando.Parameters.AddWithValue("@PARAM_199", PARAM_199)
        ' A date, a Boolean or a number held in a String binds as text, not as its apparent type.
        ' The engine then has to convert that text to the column's type, which can fail where a
        ' value of the proper .NET type would bind directly.
        comando.Parameters.AddWithValue("@PARAM_200", PARAM_200)
        comando.Parameters.AddWithValue("@PARAM_201", PARAM_201)
        comando.Parameters.AddWithValue("@PARAM_202", PARAM_202)
        comando.Parameters.AddWithValue("@PARAM_203", PARAM_203)
        comando.Parameters.AddWithValue("@PARAM_204", PARAM_204)
        comando.Parameters.AddWithValue("@PARAM_205", PARAM_205)
        comando.Parameters.AddWithValue("@PARAM_206", PARAM_206)
        comando.Parameters.AddWithValue("@PARAM_207", PARAM_207)
        comando.Parameters.AddWithValue("@PARAM_208", PARAM_208)
        comando.Parameters.AddWithValue("@PARAM_209", PARAM_209)
        ' There is no branching among these calls, and the compiler demands all 226 arguments. A
        ' position with no real data still needs DBNull.Value or another value, so that every
        ' placeholder in the VALUES text has its parameter.
        comando.Parameters.AddWithValue("@PARAM_210", PARAM_210)
        comando.Parameters.AddWithValue("@PARAM_211", PARAM_211)
        comando.Parameters.AddWithValue("@PARAM_212", PARAM_212)
        comando.Parameters.AddWithValue("@PARAM_213", PARAM_213)
        comando.Parameters.AddWithValue("@PARAM_214", PARAM_214)
        comando.Parameters.AddWithValue("@PARAM_215", PARAM_215)
        comando.Parameters.AddWithValue("@PARAM_216", PARAM_216)
        comando.Parameters.AddWithValue("@PARAM_217", PARAM_217)
        comando.Parameters.AddWithValue("@PARAM_218", PARAM_218)
        comando.Parameters.AddWithValue("@PARAM_219", PARAM_219)
        comando.Parameters.AddWithValue("@PARAM_220", PARAM_220)
        comando.Parameters.AddWithValue("@PARAM_221", PARAM_221)
        comando.Parameters.AddWithValue("@PARAM_222", PARAM_222)
        comando.Parameters.AddWithValue("@PARAM_223", PARAM_223)
        comando.Parameters.AddWithValue("@PARAM_224", PARAM_224)
        ' After this call and the one below, comando.Parameters holds 226 entries. Comparing that
        ' Count with the highest number in the VALUES text is a quick check after any edit to
        ' these calls.
        comando.Parameters.AddWithValue("@PARAM_225", PARAM_225)
        ' This is the last of the 226 parameters. Adding a column means changing the signature,
        ' the VALUES list and this block together, and the caller's column list must grow by one
        ' as well.
        comando.Parameters.AddWithValue("@PARAM_226", PARAM_226)
        ' The text is set after the parameters are added. This works because the Parameters
        ' collection belongs to the command, not to its text, so changing CommandText keeps all
        ' 226 values bound to the insert.
        comando.CommandText = sqlinsert
        ' The row is written in a single statement with no transaction or error handling here. Any
        ' exception from the engine, such as a type conversion, constraint or column-count error,
        ' reaches the caller and no row is written. The affected-row count returned by
        ' ExecuteNonQuery is not kept.
        comando.ExecuteNonQuery()
    End Sub
End Class
