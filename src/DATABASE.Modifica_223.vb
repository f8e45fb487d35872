Imports System
Imports System.Data.SqlServerCe
Imports System.Runtime.InteropServices.Marshal

Partial Public Class DATABASE


    Public Sub modifica_223(ByVal nometabella As String, ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
                          ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
                          ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
                          ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
                          ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
                          ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
                          ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
                          ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
                          ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
                          ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
                          ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
                          ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, _
                          ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, _
                          ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, _
                          ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, _
                          ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, _
                          ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, _
                          ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, _
                          ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, _
                          ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, _
                          ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, _
                          ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, _
                          ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, _
                          ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, _
                          ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, _
                          ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, _
                          ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, ByVal nomecolonna54 As String, ByVal PARAM_54 As Object, _
                          ByVal nomecolonna55 As String, ByVal PARAM_55 As Object, ByVal nomecolonna56 As String, ByVal PARAM_56 As Object, _
                          ByVal nomecolonna57 As String, ByVal PARAM_57 As Object, ByVal nomecolonna58 As String, ByVal PARAM_58 As Object, _
                          ByVal nomecolonna59 As String, ByVal PARAM_59 As Object, ByVal nomecolonna60 As String, ByVal PARAM_60 As Object, _
                          ByVal nomecolonna61 As String, ByVal PARAM_61 As Object, ByVal nomecolonna62 As String, ByVal PARAM_62 As Object, _
                          ByVal nomecolonna63 As String, ByVal PARAM_63 As Object, ByVal nomecolonna64 As String, ByVal PARAM_64 As Object, _
                          ByVal nomecolonna65 As String, ByVal PARAM_65 As Object, ByVal nomecolonna66 As String, ByVal PARAM_66 As Object, _
                          ByVal nomecolonna67 As String, ByVal PARAM_67 As Object, ByVal nomecolonna68 As String, ByVal PARAM_68 As Object, _
                          ByVal nomecolonna69 As String, ByVal PARAM_69 As Object, ByVal nomecolonna70 As String, ByVal PARAM_70 As Object, _
                          ByVal nomecolonna71 As String, ByVal PARAM_71 As Object, ByVal nomecolonna72 As String, ByVal PARAM_72 As Object, _
                          ByVal nomecolonna73 As String, ByVal PARAM_73 As Object, ByVal nomecolonna74 As String, ByVal PARAM_74 As Object, _
                          ByVal nomecolonna75 As String, ByVal PARAM_75 As Object, ByVal nomecolonna76 As String, ByVal PARAM_76 As Object, _
                          ByVal nomecolonna77 As String, ByVal PARAM_77 As Object, ByVal nomecolonna78 As String, ByVal PARAM_78 As Object, _
                          ByVal nomecolonna79 As String, ByVal PARAM_79 As Object, ByVal nomecolonna80 As String, ByVal PARAM_80 As Object, _
                          ByVal nomecolonna81 As String, ByVal PARAM_81 As Object, ByVal nomecolonna82 As String, ByVal PARAM_82 As Object, _
                          ByVal nomecolonna83 As String, ByVal PARAM_83 As Object, ByVal nomecolonna84 As String, ByVal PARAM_84 As Object, _
                          ByVal nomecolonna85 As String, ByVal PARAM_85 As Object, ByVal nomecolonna86 As String, ByVal PARAM_86 As Object, _
                          ByVal nomecolonna87 As String, ByVal PARAM_87 As Object, ByVal nomecolonna88 As String, ByVal PARAM_88 As Object, _
                          ByVal nomecolonna89 As String, ByVal PARAM_89 As Object, ByVal nomecolonna90 As String, ByVal PARAM_90 As Object, _
                          ByVal nomecolonna91 As String, ByVal PARAM_91 As Object, ByVal nomecolonna92 As String, ByVal PARAM_92 As Object, _
                          ByVal nomecolonna93 As String, ByVal PARAM_93 As Object, ByVal nomecolonna94 As String, ByVal PARAM_94 As Object, _
                          ByVal nomecolonna95 As String, ByVal PARAM_95 As Object, ByVal nomecolonna96 As String, ByVal PARAM_96 As Object, _
                          ByVal nomecolonna97 As String, ByVal PARAM_97 As Object, ByVal nomecolonna98 As String, ByVal PARAM_98 As Object, _
                          ByVal nomecolonna99 As String, ByVal PARAM_99 As Object, ByVal nomecolonna100 As String, ByVal PARAM_100 As Object, _
                          ByVal nomecolonna101 As String, ByVal PARAM_101 As Object, ByVal nomecolonna102 As String, ByVal PARAM_102 As Object, _
                          ByVal nomecolonna103 As String, ByVal PARAM_103 As Object, ByVal nomecolonna104 As String, ByVal PARAM_104 As Object, _
                          ByVal nomecolonna105 As String, ByVal PARAM_105 As Object, ByVal nomecolonna106 As String, ByVal PARAM_106 As Object, _
                          ByVal nomecolonna107 As String, ByVal PARAM_107 As Object, ByVal nomecolonna108 As String, ByVal PARAM_108 As Object, _
                          ByVal nomecolonna109 As String, ByVal PARAM_109 As Object, ByVal nomecolonna110 As String, ByVal PARAM_110 As Object, _
                          ByVal nomecolonna111 As String, ByVal PARAM_111 As Object, ByVal nomecolonna112 As String, ByVal PARAM_112 As Object, _
                          ByVal nomecolonna113 As String, ByVal PARAM_113 As Object, ByVal nomecolonna114 As String, ByVal PARAM_114 As Object, _
                          ByVal nomecolonna115 As String, ByVal PARAM_115 As Object, ByVal nomecolonna116 As String, ByVal PARAM_116 As Object, _
                          ByVal nomecolonna117 As String, ByVal PARAM_117 As Object, ByVal nomecolonna118 As String, ByVal PARAM_118 As Object, _
                          ByVal nomecolonna119 As String, ByVal PARAM_119 As Object, ByVal nomecolonna120 As String, ByVal PARAM_120 As Object, _
                          ByVal nomecolonna121 As String, ByVal PARAM_121 As Object, ByVal nomecolonna122 As String, ByVal PARAM_122 As Object, _
                          ByVal nomecolonna123 As String, ByVal PARAM_123 As Object, ByVal nomecolonna124 As String, ByVal PARAM_124 As Object, _
                          ByVal nomecolonna125 As String, ByVal PARAM_125 As Object, ByVal nomecolonna126 As String, ByVal PARAM_126 As Object, _
                          ByVal nomecolonna127 As String, ByVal PARAM_127 As Object, ByVal nomecolonna128 As String, ByVal PARAM_128 As Object, _
                          ByVal nomecolonna129 As String, ByVal PARAM_129 As Object, ByVal nomecolonna130 As String, ByVal PARAM_130 As Object, _
                          ByVal nomecolonna131 As String, ByVal PARAM_131 As Object, ByVal nomecolonna132 As String, ByVal PARAM_132 As Object, _
                          ByVal nomecolonna133 As String, ByVal PARAM_133 As Object, ByVal nomecolonna134 As String, ByVal PARAM_134 As Object, _
                          ByVal nomecolonna135 As String, ByVal PARAM_135 As Object, ByVal nomecolonna136 As String, ByVal PARAM_136 As Object, _
                          ByVal nomecolonna137 As String, ByVal PARAM_137 As Object, ByVal nomecolonna138 As String, ByVal PARAM_138 As Object, _
                          ByVal nomecolonna139 As String, ByVal PARAM_139 As Object, ByVal nomecolonna140 As String, ByVal PARAM_140 As Object, _
                          ByVal nomecolonna141 As String, ByVal PARAM_141 As Object, ByVal nomecolonna142 As String, ByVal PARAM_142 As Object, _
                          ByVal nomecolonna143 As String, ByVal PARAM_143 As Object, ByVal nomecolonna144 As String, ByVal PARAM_144 As Object, _
                          ByVal nomecolonna145 As String, ByVal PARAM_145 As Object, ByVal nomecolonna146 As String, ByVal PARAM_146 As Object, _
                          ByVal nomecolonna147 As String, ByVal PARAM_147 As Object, ByVal nomecolonna148 As String, ByVal PARAM_148 As Object, _
                          ByVal nomecolonna149 As String, ByVal PARAM_149 As Object, ByVal nomecolonna150 As String, ByVal PARAM_150 As Object, _
                          ByVal nomecolonna151 As String, ByVal PARAM_151 As Object, ByVal nomecolonna152 As String, ByVal PARAM_152 As Object, _
                          ByVal nomecolonna153 As String, ByVal PARAM_153 As Object, ByVal nomecolonna154 As String, ByVal PARAM_154 As Object, _
                          ByVal nomecolonna155 As String, ByVal PARAM_155 As Object, ByVal nomecolonna156 As String, ByVal PARAM_156 As Object, _
                          ByVal nomecolonna157 As String, ByVal PARAM_157 As Object, ByVal nomecolonna158 As String, ByVal PARAM_158 As Object, _
                          ByVal nomecolonna159 As String, ByVal PARAM_159 As Object, ByVal nomecolonna160 As String, ByVal PARAM_160 As Object, _
                          ByVal nomecolonna161 As String, ByVal PARAM_161 As Object, ByVal nomecolonna162 As String, ByVal PARAM_162 As Object, _
                          ByVal nomecolonna163 As String, ByVal PARAM_163 As Object, ByVal nomecolonna164 As String, ByVal PARAM_164 As Object, _
                          ByVal nomecolonna165 As String, ByVal PARAM_165 As Object, ByVal nomecolonna166 As String, ByVal PARAM_166 As Object, _
                          ByVal nomecolonna167 As String, ByVal PARAM_167 As Object, ByVal nomecolonna168 As String, ByVal PARAM_168 As Object, _
                          ByVal nomecolonna169 As String, ByVal PARAM_169 As Object, ByVal nomecolonna170 As String, ByVal PARAM_170 As Object, _
                          ByVal nomecolonna171 As String, ByVal PARAM_171 As Object, ByVal nomecolonna172 As String, ByVal PARAM_172 As Object, _
                          ByVal nomecolonna173 As String, ByVal PARAM_173 As Object, ByVal nomecolonna174 As String, ByVal PARAM_174 As Object, _
                          ByVal nomecolonna175 As String, ByVal PARAM_175 As Object, ByVal nomecolonna176 As String, ByVal PARAM_176 As Object, _
                          ByVal nomecolonna177 As String, ByVal PARAM_177 As Object, ByVal nomecolonna178 As String, ByVal PARAM_178 As Object, _
                          ByVal nomecolonna179 As String, ByVal PARAM_179 As Object, ByVal nomecolonna180 As String, ByVal PARAM_180 As Object, _
                          ByVal nomecolonna181 As String, ByVal PARAM_181 As Object, ByVal nomecolonna182 As String, ByVal PARAM_182 As Object, _
                          ByVal nomecolonna183 As String, ByVal PARAM_183 As Object, ByVal nomecolonna184 As String, ByVal PARAM_184 As Object, _
                          ByVal nomecolonna185 As String, ByVal PARAM_185 As Object, ByVal nomecolonna186 As String, ByVal PARAM_186 As Object, _
                          ByVal nomecolonna187 As String, ByVal PARAM_187 As Object, ByVal nomecolonna188 As String, ByVal PARAM_188 As Object, _
                          ByVal nomecolonna189 As String, ByVal PARAM_189 As Object, ByVal nomecolonna190 As String, ByVal PARAM_190 As Object, _
                          ByVal nomecolonna191 As String, ByVal PARAM_191 As Object, ByVal nomecolonna192 As String, ByVal PARAM_192 As Object, _
                          ByVal nomecolonna193 As String, ByVal PARAM_193 As Object, ByVal nomecolonna194 As String, ByVal PARAM_194 As Object, _
                          ByVal nomecolonna195 As String, ByVal PARAM_195 As Object, ByVal nomecolonna196 As String, ByVal PARAM_196 As Object, _
                          ByVal nomecolonna197 As String, ByVal PARAM_197 As Object, ByVal nomecolonna198 As String, ByVal PARAM_198 As Object, _
                          ByVal nomecolonna199 As String, ByVal PARAM_199 As Object, ByVal nomecolonna200 As String, ByVal PARAM_200 As Object, _
                          ByVal nomecolonna201 As String, ByVal PARAM_201 As Object, ByVal nomecolonna202 As String, ByVal PARAM_202 As Object, _
                          ByVal nomecolonna203 As String, ByVal PARAM_203 As Object, ByVal nomecolonna204 As String, ByVal PARAM_204 As Object, _
                          ByVal nomecolonna205 As String, ByVal PARAM_205 As Object, ByVal nomecolonna206 As String, ByVal PARAM_206 As Object, _
                          ByVal nomecolonna207 As String, ByVal PARAM_207 As Object, ByVal nomecolonna208 As String, ByVal PARAM_208 As Object, _
                          ByVal nomecolonna209 As String, ByVal PARAM_209 As Object, ByVal nomecolonna210 As String, ByVal PARAM_210 As Object, _
                          ByVal nomecolonna211 As String, ByVal PARAM_211 As Object, ByVal nomecolonna212 As String, ByVal PARAM_212 As Object, _
                          ByVal nomecolonna213 As String, ByVal PARAM_213 As Object, ByVal nomecolonna214 As String, ByVal PARAM_214 As Object, _
                          ByVal nomecolonna215 As String, ByVal PARAM_215 As Object, ByVal nomecolonna216 As String, ByVal PARAM_216 As Object, _
                          ByVal nomecolonna217 As String, ByVal PARAM_217 As Object, ByVal nomecolonna218 As String, ByVal PARAM_218 As Object, _
                          ByVal nomecolonna219 As String, ByVal PARAM_219 As Object, ByVal nomecolonna220 As String, ByVal PARAM_220 As Object, _
                          ByVal nomecolonna221 As String, ByVal PARAM_221 As Object, ByVal nomecolonna222 As String, ByVal PARAM_222 As Object, _
                          ByVal nomecolonna223 As String, ByVal PARAM_223 As Object, _
                          ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)


        ' The command is first built with this SELECT text. The UPDATE text replaces it before
        ' anything runs, so this string is never executed by this method. nometabella is
        ' concatenated verbatim: for table T the text reads "select * from T".
        Dim comando_testo As String = "select * from " & nometabella & ""
        ' comando is a class-level field, not a local, so a command left in it by an earlier call
        ' is disposed before the field is overwritten. The Nothing test covers the first use, when
        ' no command exists yet. Because there is only one field, calls on the same DATABASE
        ' instance must not overlap. A second call would dispose the command the first call is
        ' still filling or executing.
        If comando IsNot Nothing Then comando.Dispose()
        ' A new command starts with an empty Parameters collection. If the old command were
        ' reused, the AddWithValue calls below would add a second @PARAM_1, @PARAM_2 and so on
        ' next to the previous call's values. The command is bound to the class-level connessione,
        ' which this method never opens, so that connection must already be open when
        ' ExecuteNonQuery runs. After the method returns, the new command stays in comando with
        ' all its parameters until the next call replaces it.
        comando = New SqlCeCommand(comando_testo, connessione)

        ' Builds the whole statement as one expression. For table T, set columns A through Z and
        ' key column K it gives "update T set A = @PARAM_1,B = @PARAM_2, ... ,Z = @PARAM_223 where
        ' K = @PARAM_WHERE". That is 223 assignments joined by 222 commas, plus one condition, for
        ' 224 placeholders. Only names are concatenated; every value stays a placeholder. Names go
        ' in as they are, so an identifier that needs brackets must arrive already bracketed. An
        ' empty name produces text such as ", = @PARAM_5", which the engine rejects when the
        ' statement is executed, before any row is written.
        Dim comando_stringa As String = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & nomecolonna2 & " = @PARAM_2," & nomecolonna3 & " = @PARAM_3," & nomecolonna4 & " = @PARAM_4," & nomecolonna5 & " = @PARAM_5," & nomecolonna6 & " = @PARAM_6," & nomecolonna7 & " = @PARAM_7," & nomecolonna8 & " = @PARAM_8," & nomecolonna9 & " = @PARAM_9," & nomecolonna10 & " = @PARAM_10," & nomecolonna11 & " = @PARAM_11," & nomecolonna12 & " = @PARAM_12," & nomecolonna13 & " = @PARAM_13," & nomecolonna14 & " = @PARAM_14," & nomecolonna15 & " = @PARAM_15," & nomecolonna16 & " = @PARAM_16," & nomecolonna17 & " = @PARAM_17," & nomecolonna18 & " = @PARAM_18," & nomecolonna19 & " = @PARAM_19," & nomecolonna20 & " = @PARAM_20," & nomecolonna21 & " = @PARAM_21," & nomecolonna22 & " = @PARAM_22," & nomecolonna23 & " = @PARAM_23," & nomecolonna24 & " = @PARAM_24," & nomecolonna25 & " = @PARAM_25," & nomecolonna26 & " = @PARAM_26," & nomecolonna27 & " = @PARAM_27," & nomecolonna28 & " = @PARAM_28," & nomecolonna29 & " = @PARAM_29," & nomecolonna30 & " = @PARAM_30," & nomecolonna31 & " = @PARAM_31," & nomecolonna32 & " = @PARAM_32," & nomecolonna33 & " = @PARAM_33," & nomecolonna34 & " = @PARAM_34," & nomecolonna35 & " = @PARAM_35," & nomecolonna36 & " = @PARAM_36," & nomecolonna37 & " = @PARAM_37," & nomecolonna38 & " = @PARAM_38," & nomecolonna39 & " = @PARAM_39," & nomecolonna40 & " = @PARAM_40," & nomecolonna41 & " = @PARAM_41," & nomecolonna42 & " = @PARAM_42," & nomecolonna43 & " = @PARAM_43," & nomecolonna44 & " = @PARAM_44," & nomecolonna45 & " = @PARAM_45," & nomecolonna46 & " = @PARAM_46," & nomecolonna47 & " = @PARAM_47," & nomecolonna48 & " = @PARAM_48," & nomecolonna49 & " = @PARAM_49," & nomecolonna50 & " = @PARAM_50," & nomecolonna51 & " = @PARAM_51," & nomecolonna52 & " = @PARAM_52," & nomecolonna53 & " = @PARAM_53," & nomecolonna54 & " = @PARAM_54," & nomecolonna55 & " = @PARAM_55," & nomecolonna56 & " = @PARAM_56," & nomecolonna57 & " = @PARAM_57," & nomecolonna58 & " = @PARAM_58," & nomecolonna59 & " = @PARAM_59," & nomecolonna60 & " = @PARAM_60," & nomecolonna61 & " = @PARAM_61," & nomecolonna62 & " = @PARAM_62," & nomecolonna63 & " = @PARAM_63," & nomecolonna64 & " = @PARAM_64," & nomecolonna65 & " = @PARAM_65," & nomecolonna66 & " = @PARAM_66," & nomecolonna67 & " = @PARAM_67," & nomecolonna68 & " = @PARAM_68," & nomecolonna69 & " = @PARAM_69," & nomecolonna70 & " = @PARAM_70," & nomecolonna71 & " = @PARAM_71," & nomecolonna72 & " = @PARAM_72," & nomecolonna73 & " = @PARAM_73," & nomecolonna74 & " = @PARAM_74," & nomecolonna75 & " = @PARAM_75," & nomecolonna76 & " = @PARAM_76," & nomecolonna77 & " = @PARAM_77," & nomecolonna78 & " = @PARAM_78," & nomecolonna79 & " = @PARAM_79," & nomecolonna80 & " = @PARAM_80," & nomecolonna81 & " = @PARAM_81," & nomecolonna82 & " = @PARAM_82," & nomecolonna83 & " = @PARAM_83," & nomecolonna84 & " = @PARAM_84," & nomecolonna85 & " = @PARAM_85," & nomecolonna86 & " = @PARAM_86," & nomecolonna87 & " = @PARAM_87," & nomecolonna88 & " = @PARAM_88," & nomecolonna89 & " = @PARAM_89," & nomecolonna90 & " = @PARAM_90," & nomecolonna91 & " = @PARAM_91," & nomecolonna92 & " = @PARAM_92," & nomecolonna93 & " = @PARAM_93," & nomecolonna94 & " = @PARAM_94," & nomecolonna95 & " = @PARAM_95," & nomecolonna96 & " = @PARAM_96," & nomecolonna97 & " = @PARAM_97," & nomecolonna98 & " = @PARAM_98," & nomecolonna99 & " = @PARAM_99," & nomecolonna100 & " = @PARAM_100," & nomecolonna101 & " = @PARAM_101," & nomecolonna102 & " = @PARAM_102," & nomecolonna103 & " = @PARAM_103," & nomecolonna104 & " = @PARAM_104," & nomecolonna105 & " = @PARAM_105," & nomecolonna106 & " = @PARAM_106," & nomecolonna107 & " = @PARAM_107," & nomecolonna108 & " = @PARAM_108," & nomecolonna109 & " = @PARAM_109," & nomecolonna110 & " = @PARAM_110," & nomecolonna111 & " = @PARAM_111," & nomecolonna112 & " = @PARAM_112," & nomecolonna113 & " = @PARAM_113," & nomecolonna114 & " = @PARAM_114," & nomecolonna115 & " = @PARAM_115," & nomecolonna116 & " = @PARAM_116," & nomecolonna117 & " = @PARAM_117," & nomecolonna118 & " = @PARAM_118," & nomecolonna119 & " = @PARAM_119," & nomecolonna120 & " = @PARAM_120," & nomecolonna121 & " = @PARAM_121," & nomecolonna122 & " = @PARAM_122," & nomecolonna123 & " = @PARAM_123," & nomecolonna124 & " = @PARAM_124," & nomecolonna125 & " = @PARAM_125," & nomecolonna126 & " = @PARAM_126," & nomecolonna127 & " = @PARAM_127," & nomecolonna128 & " = @PARAM_128," & nomecolonna129 & " = @PARAM_129," & nomecolonna130 & " = @PARAM_130," & nomecolonna131 & " = @PARAM_131," & nomecolonna132 & " = @PARAM_132, " & nomecolonna133 & " = @PARAM_133," & nomecolonna134 & " = @PARAM_134," & nomecolonna135 & " = @PARAM_135," & nomecolonna136 & " = @PARAM_136," & nomecolonna137 & " = @PARAM_137," & nomecolonna138 & " = @PARAM_138," & nomecolonna139 & " = @PARAM_139," & nomecolonna140 & " = @PARAM_140," & nomecolonna141 & " = @PARAM_141," & nomecolonna142 & " = @PARAM_142," & nomecolonna143 & " = @PARAM_143," & nomecolonna144 & " = @PARAM_144," & nomecolonna145 & " = @PARAM_145," & nomecolonna146 & " = @PARAM_146," & nomecolonna147 & " = @PARAM_147," & nomecolonna148 & " = @PARAM_148," & nomecolonna149 & " = @PARAM_149," & nomecolonna150 & " = @PARAM_150," & nomecolonna151 & " = @PARAM_151," & nomecolonna152 & " = @PARAM_152," & nomecolonna153 & " = @PARAM_153," & nomecolonna154 & " = @PARAM_154," & nomecolonna155 & " = @PARAM_155," & nomecolonna156 & " = @PARAM_156," & nomecolonna157 & " = @PARAM_157," & nomecolonna158 & " = @PARAM_158," & nomecolonna159 & " = @PARAM_159," & nomecolonna160 & " = @PARAM_160," & nomecolonna161 & " = @PARAM_161," & nomecolonna162 & " = @PARAM_162," & nomecolonna163 & " = @PARAM_163," & nomecolonna164 & " = @PARAM_164," & nomecolonna165 & " = @PARAM_165," & nomecolonna166 & " = @PARAM_166," & nomecolonna167 & " = @PARAM_167," & nomecolonna168 & " = @PARAM_168," & nomecolonna169 & " = @PARAM_169," & nomecolonna170 & " = @PARAM_170," & nomecolonna171 & " = @PARAM_171," & nomecolonna172 & " = @PARAM_172," & nomecolonna173 & " = @PARAM_173," & nomecolonna174 & " = @PARAM_174," & nomecolonna175 & " = @PARAM_175," & nomecolonna176 & " = @PARAM_176," & nomecolonna177 & " = @PARAM_177," & nomecolonna178 & " = @PARAM_178," & nomecolonna179 & " = @PARAM_179," & nomecolonna180 & " = @PARAM_180," & nomecolonna181 & " = @PARAM_181," & nomecolonna182 & " = @PARAM_182," & nomecolonna183 & " = @PARAM_183," & nomecolonna184 & " = @PARAM_184," & nomecolonna185 & " = @PARAM_185," & nomecolonna186 & " = @PARAM_186," & nomecolonna187 & " = @PARAM_187," & nomecolonna188 & " = @PARAM_188," & nomecolonna189 & " = @PARAM_189," & nomecolonna190 & " = @PARAM_190," & nomecolonna191 & " = @PARAM_191," & nomecolonna192 & " = @PARAM_192," & nomecolonna193 & " = @PARAM_193," & nomecolonna194 & " = @PARAM_194," & nomecolonna195 & " = @PARAM_195," & nomecolonna196 & " = @PARAM_196," & nomecolonna197 & " = @PARAM_197," & nomecolonna198 & " = @PARAM_198," & nomecolonna199 & " = @PARAM_199," & nomecolonna200 & " = @PARAM_200," & nomecolonna201 & " = @PARAM_201," & nomecolonna202 & " = @PARAM_202," & nomecolonna203 & " = @PARAM_203," & nomecolonna204 & " = @PARAM_204," & nomecolonna205 & " = @PARAM_205," & nomecolonna206 & " = @PARAM_206," & nomecolonna207 & " = @PARAM_207," & nomecolonna208 & " = @PARAM_208," & nomecolonna209 & " = @PARAM_209," & nomecolonna210 & " = @PARAM_210," & nomecolonna211 & " = @PARAM_211," & nomecolonna212 & " = @PARAM_212," & nomecolonna213 & " = @PARAM_213," & nomecolonna214 & " = @PARAM_214," & nomecolonna215 & " = @PARAM_215," & nomecolonna216 & " = @PARAM_216," & nomecolonna217 & " = @PARAM_217," & nomecolonna218 & " = @PARAM_218," & nomecolonna219 & " = @PARAM_219," & nomecolonna220 & " = @PARAM_220," & nomecolonna221 & " = @PARAM_221," & nomecolonna222 & " = @PARAM_222," & nomecolonna223 & " = @PARAM_223 where " & nomecolonna_where & " = @PARAM_WHERE"
        ' Each parameter name must match its placeholder in comando_stringa character for
        ' character, including the @. A misspelt name adds a parameter no placeholder uses and
        ' leaves the real placeholder without a value. AddWithValue infers the parameter type from
        ' the runtime type of the value: a boxed Integer becomes an integer parameter and a String
        ' a text parameter, so the target column has to accept that type.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' Every PARAM_N is declared As Object, so value-type arguments arrive boxed and any mix of
        ' types compiles. The values are not converted or checked in this method. A value that
        ' does not fit its column is only detected by the provider or engine once the command
        ' runs.
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        ' Pairing rule: nomecolonna3 names the column, and PARAM_3 supplies its value through
        ' @PARAM_3. The signature interleaves names and values by position. If a caller shifts one
        ' argument by one slot, every later pair shifts too, so values are written into the wrong
        ' columns; this fails only if the types happen to clash.
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        comando.Parameters.AddWithValue("@PARAM_5", PARAM_5)
        comando.Parameters.AddWithValue("@PARAM_6", PARAM_6)
        comando.Parameters.AddWithValue("@PARAM_7", PARAM_7)
        comando.Parameters.AddWithValue("@PARAM_8", PARAM_8)
        comando.Parameters.AddWithValue("@PARAM_9", PARAM_9)
        comando.Parameters.AddWithValue("@PARAM_10", PARAM_10)
        comando.Parameters.AddWithValue("@PARAM_11", PARAM_11)
        ' None of the 449 parameters is Optional: one table name, 223 name/value pairs, one key
        ' column and one key value. So every call supplies all of them, and the statement always
        ' assigns exactly 223 columns. There is no form of this method that updates fewer columns.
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
        ' The order of these calls means nothing to the engine, because placeholders are matched
        ' by name, not by position in the collection. Keeping the ascending sequence, in step with
        ' the statement text, makes a missing or doubled number easy to spot when editing.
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
        ' VB allows named arguments at the call site, such as nomecolonna50:="X", PARAM_50:=7.
        ' That ties each value to its slot explicitly, instead of depending on its position among
        ' 449 arguments.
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
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
        ' The collection ends up holding 224 parameters: @PARAM_1 to @PARAM_223 for the
        ' assignments, plus @PARAM_WHERE for the condition. Each one corresponds to exactly one
        ' placeholder in comando_stringa.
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
        ' From here on the names have three digits. @PARAM_10 and @PARAM_100 differ by one
        ' trailing character. A dropped digit on this line would add a second @PARAM_10 and leave
        ' @PARAM_100 with no value.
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
        ' In the statement text this assignment follows ", " with an extra space, unlike its
        ' neighbours. SQL ignores whitespace between tokens, so the statement reads the same as if
        ' the space were absent.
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
        ' Worked example: with nomecolonna150 = "Q" and PARAM_150 = 12, the text contains "Q =
        ' @PARAM_150". This call binds the boxed Integer 12 to that placeholder as an integer
        ' parameter. After execution, every matched row has Q equal to 12.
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
        ' The same value object may be passed in several PARAM_N slots. Each AddWithValue creates
        ' its own parameter under its own name, so the statement assigns that value to each of the
        ' named columns independently.
        comando.Parameters.AddWithValue("@PARAM_192", PARAM_192)
        comando.Parameters.AddWithValue("@PARAM_193", PARAM_193)
        comando.Parameters.AddWithValue("@PARAM_194", PARAM_194)
        comando.Parameters.AddWithValue("@PARAM_195", PARAM_195)
        comando.Parameters.AddWithValue("@PARAM_196", PARAM_196)
        comando.Parameters.AddWithValue("@PARAM_197", PARAM_197)
        comando.Parameters.AddWithValue("@PARAM_198", PARAM_198)
        comando.Parameters.AddWithValue("@PARAM_199", PARAM_199)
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
        comando.Parameters.AddWithValue("@PARAM_210", PARAM_210)
        comando.Parameters.AddWithValue("@PARAM_211", PARAM_211)
        ' Renaming a placeholder means changing two places that the compiler does not check
        ' against each other: the string literal in comando_stringa and the string literal on the
        ' matching line here. The compiler only checks the argument name PARAM_N, not the quoted
        ' name.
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
        ' The last assignment parameter. @PARAM_223 is the one assignment in the text written
        ' without a trailing comma, because " where " follows it directly. Adding a column takes
        ' four edits in step: a new name argument and a new value argument in the signature, a new
        ' comma-separated assignment in comando_stringa, and a new AddWithValue line. Leaving out
        ' any one of them leaves a placeholder without a value or a parameter that nothing uses.
        comando.Parameters.AddWithValue("@PARAM_223", PARAM_223)
        ' The key value gets its own name, @PARAM_WHERE, so it cannot collide with the numbered
        ' assignment placeholders. Rows are chosen by nomecolonna_where = value, compared against
        ' each row's values as they were before the update. If the key column is also one of the
        ' 223 assigned columns, the match uses the old key while the row receives the new one. All
        ' matching rows get the same 223 values: zero matches change nothing, and several matches
        ' change all of them.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        ' Setting the text after the parameters is fine, because the Parameters collection does
        ' not depend on CommandText. The collection built above survives the change and is bound
        ' by name when the statement executes. This is where the SELECT text set at construction
        ' is discarded.
        comando.CommandText = comando_stringa

        ' Runs the UPDATE once, as a single statement. If the engine reports an error, such as a
        ' malformed name, an unknown column or a type mismatch, the exception leaves this method
        ' immediately, since nothing here catches it. ExecuteNonQuery returns the number of
        ' affected rows, but that count is not kept. The caller therefore cannot tell from this
        ' method whether zero, one or many rows matched the key.
        comando.ExecuteNonQuery()

    End Sub


End Class
