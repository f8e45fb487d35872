Option Strict Off
Option Explicit On
Imports microsoft.visualbasic
Imports system.IO
Imports System.Data.sqlserverce
Partial Public Class DATABASE

    ''' <summary>
    ''' Writes new values into exactly 230 columns of one table with a single UPDATE, on the rows
    ''' whose nomecolonna_where column equals nomeoggetto_uguaglianza. Every column/value pair is
    ''' required, and none can be left out. Each nomecolonnaN is paired with PARAM_N by its number
    ''' and nothing else. If one argument is moved, its value lands in a different column, and no
    ''' error is raised when the types happen to be compatible. The connection in connessione must
    ''' already be open, because ExecuteNonQuery on a closed SqlCeConnection throws
    ''' InvalidOperationException. Nothing here catches exceptions, so any failure from the engine
    ''' reaches the caller.
    ''' </summary>
    Public Sub modifica_230(ByVal nometabella As String, _
    ByVal nomecolonna1 As String, ByVal PARAM_1 As Object, _
    ByVal nomecolonna2 As String, ByVal PARAM_2 As Object, _
    ByVal nomecolonna3 As String, ByVal PARAM_3 As Object, _
    ByVal nomecolonna4 As String, ByVal PARAM_4 As Object, _
    ByVal nomecolonna5 As String, ByVal PARAM_5 As Object, _
    ByVal nomecolonna6 As String, ByVal PARAM_6 As Object, _
    ByVal nomecolonna7 As String, ByVal PARAM_7 As Object, _
    ByVal nomecolonna8 As String, ByVal PARAM_8 As Object, _
    ByVal nomecolonna9 As String, ByVal PARAM_9 As Object, _
    ByVal nomecolonna10 As String, ByVal PARAM_10 As Object, _
        ByVal nomecolonna11 As String, ByVal PARAM_11 As Object, _
    ByVal nomecolonna12 As String, ByVal PARAM_12 As Object, _
    ByVal nomecolonna13 As String, ByVal PARAM_13 As Object, _
    ByVal nomecolonna14 As String, ByVal PARAM_14 As Object, _
    ByVal nomecolonna15 As String, ByVal PARAM_15 As Object, _
    ByVal nomecolonna16 As String, ByVal PARAM_16 As Object, _
    ByVal nomecolonna17 As String, ByVal PARAM_17 As Object, _
    ByVal nomecolonna18 As String, ByVal PARAM_18 As Object, _
    ByVal nomecolonna19 As String, ByVal PARAM_19 As Object, _
    ByVal nomecolonna20 As String, ByVal PARAM_20 As Object, _
        ByVal nomecolonna21 As String, ByVal PARAM_21 As Object, _
    ByVal nomecolonna22 As String, ByVal PARAM_22 As Object, _
    ByVal nomecolonna23 As String, ByVal PARAM_23 As Object, _
    ByVal nomecolonna24 As String, ByVal PARAM_24 As Object, _
    ByVal nomecolonna25 As String, ByVal PARAM_25 As Object, _
    ByVal nomecolonna26 As String, ByVal PARAM_26 As Object, _
    ByVal nomecolonna27 As String, ByVal PARAM_27 As Object, _
    ByVal nomecolonna28 As String, ByVal PARAM_28 As Object, _
    ByVal nomecolonna29 As String, ByVal PARAM_29 As Object, _
    ByVal nomecolonna30 As String, ByVal PARAM_30 As Object, _
        ByVal nomecolonna31 As String, ByVal PARAM_31 As Object, _
    ByVal nomecolonna32 As String, ByVal PARAM_32 As Object, _
    ByVal nomecolonna33 As String, ByVal PARAM_33 As Object, _
    ByVal nomecolonna34 As String, ByVal PARAM_34 As Object, _
    ByVal nomecolonna35 As String, ByVal PARAM_35 As Object, _
    ByVal nomecolonna36 As String, ByVal PARAM_36 As Object, _
    ByVal nomecolonna37 As String, ByVal PARAM_37 As Object, _
    ByVal nomecolonna38 As String, ByVal PARAM_38 As Object, _
    ByVal nomecolonna39 As String, ByVal PARAM_39 As Object, _
    ByVal nomecolonna40 As String, ByVal PARAM_40 As Object, _
        ByVal nomecolonna41 As String, ByVal PARAM_41 As Object, _
    ByVal nomecolonna42 As String, ByVal PARAM_42 As Object, _
    ByVal nomecolonna43 As String, ByVal PARAM_43 As Object, _
    ByVal nomecolonna44 As String, ByVal PARAM_44 As Object, _
    ByVal nomecolonna45 As String, ByVal PARAM_45 As Object, _
    ByVal nomecolonna46 As String, ByVal PARAM_46 As Object, _
    ByVal nomecolonna47 As String, ByVal PARAM_47 As Object, _
    ByVal nomecolonna48 As String, ByVal PARAM_48 As Object, _
    ByVal nomecolonna49 As String, ByVal PARAM_49 As Object, _
    ByVal nomecolonna50 As String, ByVal PARAM_50 As Object, _
        ByVal nomecolonna51 As String, ByVal PARAM_51 As Object, _
    ByVal nomecolonna52 As String, ByVal PARAM_52 As Object, _
    ByVal nomecolonna53 As String, ByVal PARAM_53 As Object, _
    ByVal nomecolonna54 As String, ByVal PARAM_54 As Object, _
    ByVal nomecolonna55 As String, ByVal PARAM_55 As Object, _
    ByVal nomecolonna56 As String, ByVal PARAM_56 As Object, _
    ByVal nomecolonna57 As String, ByVal PARAM_57 As Object, _
    ByVal nomecolonna58 As String, ByVal PARAM_58 As Object, _
    ByVal nomecolonna59 As String, ByVal PARAM_59 As Object, _
    ByVal nomecolonna60 As String, ByVal PARAM_60 As Object, _
        ByVal nomecolonna61 As String, ByVal PARAM_61 As Object, _
    ByVal nomecolonna62 As String, ByVal PARAM_62 As Object, _
    ByVal nomecolonna63 As String, ByVal PARAM_63 As Object, _
    ByVal nomecolonna64 As String, ByVal PARAM_64 As Object, _
    ByVal nomecolonna65 As String, ByVal PARAM_65 As Object, _
    ByVal nomecolonna66 As String, ByVal PARAM_66 As Object, _
    ByVal nomecolonna67 As String, ByVal PARAM_67 As Object, _
    ByVal nomecolonna68 As String, ByVal PARAM_68 As Object, _
    ByVal nomecolonna69 As String, ByVal PARAM_69 As Object, _
    ByVal nomecolonna70 As String, ByVal PARAM_70 As Object, _
        ByVal nomecolonna71 As String, ByVal PARAM_71 As Object, _
    ByVal nomecolonna72 As String, ByVal PARAM_72 As Object, _
    ByVal nomecolonna73 As String, ByVal PARAM_73 As Object, _
    ByVal nomecolonna74 As String, ByVal PARAM_74 As Object, _
    ByVal nomecolonna75 As String, ByVal PARAM_75 As Object, _
    ByVal nomecolonna76 As String, ByVal PARAM_76 As Object, _
    ByVal nomecolonna77 As String, ByVal PARAM_77 As Object, _
    ByVal nomecolonna78 As String, ByVal PARAM_78 As Object, _
    ByVal nomecolonna79 As String, ByVal PARAM_79 As Object, _
    ByVal nomecolonna80 As String, ByVal PARAM_80 As Object, _
        ByVal nomecolonna81 As String, ByVal PARAM_81 As Object, _
    ByVal nomecolonna82 As String, ByVal PARAM_82 As Object, _
    ByVal nomecolonna83 As String, ByVal PARAM_83 As Object, _
    ByVal nomecolonna84 As String, ByVal PARAM_84 As Object, _
    ByVal nomecolonna85 As String, ByVal PARAM_85 As Object, _
    ByVal nomecolonna86 As String, ByVal PARAM_86 As Object, _
    ByVal nomecolonna87 As String, ByVal PARAM_87 As Object, _
    ByVal nomecolonna88 As String, ByVal PARAM_88 As Object, _
   ByVal nomecolonna89 As String, ByVal PARAM_89 As Object, _
    ByVal nomecolonna90 As String, ByVal PARAM_90 As Object, _
        ByVal nomecolonna91 As String, ByVal PARAM_91 As Object, _
    ByVal nomecolonna92 As String, ByVal PARAM_92 As Object, _
    ByVal nomecolonna93 As String, ByVal PARAM_93 As Object, _
    ByVal nomecolonna94 As String, ByVal PARAM_94 As Object, _
    ByVal nomecolonna95 As String, ByVal PARAM_95 As Object, _
    ByVal nomecolonna96 As String, ByVal PARAM_96 As Object, _
    ByVal nomecolonna97 As String, ByVal PARAM_97 As Object, _
    ByVal nomecolonna98 As String, ByVal PARAM_98 As Object, _
    ByVal nomecolonna99 As String, ByVal PARAM_99 As Object, _
    ByVal nomecolonna100 As String, ByVal PARAM_100 As Object, _
        ByVal nomecolonna101 As String, ByVal PARAM_101 As Object, _
    ByVal nomecolonna102 As String, ByVal PARAM_102 As Object, _
    ByVal nomecolonna103 As String, ByVal PARAM_103 As Object, _
    ByVal nomecolonna104 As String, ByVal PARAM_104 As Object, _
    ByVal nomecolonna105 As String, ByVal PARAM_105 As Object, _
    ByVal nomecolonna106 As String, ByVal PARAM_106 As Object, _
    ByVal nomecolonna107 As String, ByVal PARAM_107 As Object, _
    ByVal nomecolonna108 As String, ByVal PARAM_108 As Object, _
    ByVal nomecolonna109 As String, ByVal PARAM_109 As Object, _
    ByVal nomecolonna110 As String, ByVal PARAM_110 As Object, _
        ByVal nomecolonna111 As String, ByVal PARAM_111 As Object, _
    ByVal nomecolonna112 As String, ByVal PARAM_112 As Object, _
    ByVal nomecolonna113 As String, ByVal PARAM_113 As Object, _
    ByVal nomecolonna114 As String, ByVal PARAM_114 As Object, _
    ByVal nomecolonna115 As String, ByVal PARAM_115 As Object, _
    ByVal nomecolonna116 As String, ByVal PARAM_116 As Object, _
    ByVal nomecolonna117 As String, ByVal PARAM_117 As Object, _
    ByVal nomecolonna118 As String, ByVal PARAM_118 As Object, _
    ByVal nomecolonna119 As String, ByVal PARAM_119 As Object, _
    ByVal nomecolonna120 As String, ByVal PARAM_120 As Object, _
        ByVal nomecolonna121 As String, ByVal PARAM_121 As Object, _
    ByVal nomecolonna122 As String, ByVal PARAM_122 As Object, _
    ByVal nomecolonna123 As String, ByVal PARAM_123 As Object, _
    ByVal nomecolonna124 As String, ByVal PARAM_124 As Object, _
    ByVal nomecolonna125 As String, ByVal PARAM_125 As Object, _
    ByVal nomecolonna126 As String, ByVal PARAM_126 As Object, _
    ByVal nomecolonna127 As String, ByVal PARAM_127 As Object, _
    ByVal nomecolonna128 As String, ByVal PARAM_128 As Object, _
    ByVal nomecolonna129 As String, ByVal PARAM_129 As Object, _
    ByVal nomecolonna130 As String, ByVal PARAM_130 As Object, _
        ByVal nomecolonna131 As String, ByVal PARAM_131 As Object, _
    ByVal nomecolonna132 As String, ByVal PARAM_132 As Object, _
    ByVal nomecolonna133 As String, ByVal PARAM_133 As Object, _
    ByVal nomecolonna134 As String, ByVal PARAM_134 As Object, _
    ByVal nomecolonna135 As String, ByVal PARAM_135 As Object, _
    ByVal nomecolonna136 As String, ByVal PARAM_136 As Object, _
    ByVal nomecolonna137 As String, ByVal PARAM_137 As Object, _
    ByVal nomecolonna138 As String, ByVal PARAM_138 As Object, _
    ByVal nomecolonna139 As String, ByVal PARAM_139 As Object, _
    ByVal nomecolonna140 As String, ByVal PARAM_140 As Object, _
             ByVal nomecolonna141 As String, ByVal PARAM_141 As Object, _
    ByVal nomecolonna142 As String, ByVal PARAM_142 As Object, _
    ByVal nomecolonna143 As String, ByVal PARAM_143 As Object, _
    ByVal nomecolonna144 As String, ByVal PARAM_144 As Object, _
    ByVal nomecolonna145 As String, ByVal PARAM_145 As Object, _
    ByVal nomecolonna146 As String, ByVal PARAM_146 As Object, _
    ByVal nomecolonna147 As String, ByVal PARAM_147 As Object, _
    ByVal nomecolonna148 As String, ByVal PARAM_148 As Object, _
    ByVal nomecolonna149 As String, ByVal PARAM_149 As Object, _
    ByVal nomecolonna150 As String, ByVal PARAM_150 As Object, _
        ByVal nomecolonna151 As String, ByVal PARAM_151 As Object, _
    ByVal nomecolonna152 As String, ByVal PARAM_152 As Object, _
    ByVal nomecolonna153 As String, ByVal PARAM_153 As Object, _
    ByVal nomecolonna154 As String, ByVal PARAM_154 As Object, _
    ByVal nomecolonna155 As String, ByVal PARAM_155 As Object, _
    ByVal nomecolonna156 As String, ByVal PARAM_156 As Object, _
    ByVal nomecolonna157 As String, ByVal PARAM_157 As Object, _
    ByVal nomecolonna158 As String, ByVal PARAM_158 As Object, _
    ByVal nomecolonna159 As String, ByVal PARAM_159 As Object, _
    ByVal nomecolonna160 As String, ByVal PARAM_160 As Object, _
        ByVal nomecolonna161 As String, ByVal PARAM_161 As Object, _
    ByVal nomecolonna162 As String, ByVal PARAM_162 As Object, _
    ByVal nomecolonna163 As String, ByVal PARAM_163 As Object, _
    ByVal nomecolonna164 As String, ByVal PARAM_164 As Object, _
    ByVal nomecolonna165 As String, ByVal PARAM_165 As Object, _
                ByVal nomecolonna166 As String, ByVal PARAM_166 As Object, _
    ByVal nomecolonna167 As String, ByVal PARAM_167 As Object, _
    ByVal nomecolonna168 As String, ByVal PARAM_168 As Object, _
    ByVal nomecolonna169 As String, ByVal PARAM_169 As Object, _
    ByVal nomecolonna170 As String, ByVal PARAM_170 As Object, _
    ByVal nomecolonna171 As String, ByVal PARAM_171 As Object, _
    ByVal nomecolonna172 As String, ByVal PARAM_172 As Object, _
    ByVal nomecolonna173 As String, ByVal PARAM_173 As Object, _
    ByVal nomecolonna174 As String, ByVal PARAM_174 As Object, _
    ByVal nomecolonna175 As String, ByVal PARAM_175 As Object, _
        ByVal nomecolonna176 As String, ByVal PARAM_176 As Object, _
    ByVal nomecolonna177 As String, ByVal PARAM_177 As Object, _
    ByVal nomecolonna178 As String, ByVal PARAM_178 As Object, _
    ByVal nomecolonna179 As String, ByVal PARAM_179 As Object, _
    ByVal nomecolonna180 As String, ByVal PARAM_180 As Object, _
    ByVal nomecolonna181 As String, ByVal PARAM_181 As Object, _
    ByVal nomecolonna182 As String, ByVal PARAM_182 As Object, _
    ByVal nomecolonna183 As String, ByVal PARAM_183 As Object, _
    ByVal nomecolonna184 As String, ByVal PARAM_184 As Object, _
    ByVal nomecolonna185 As String, ByVal PARAM_185 As Object, _
        ByVal nomecolonna186 As String, ByVal PARAM_186 As Object, _
    ByVal nomecolonna187 As String, ByVal PARAM_187 As Object, _
    ByVal nomecolonna188 As String, ByVal PARAM_188 As Object, _
    ByVal nomecolonna189 As String, ByVal PARAM_189 As Object, _
    ByVal nomecolonna190 As String, ByVal PARAM_190 As Object, _
    ByVal nomecolonna191 As String, ByVal PARAM_191 As Object, _
    ByVal nomecolonna192 As String, ByVal PARAM_192 As Object, _
    ByVal nomecolonna193 As String, ByVal PARAM_193 As Object, _
    ByVal nomecolonna194 As String, ByVal PARAM_194 As Object, _
    ByVal nomecolonna195 As String, ByVal PARAM_195 As Object, _
        ByVal nomecolonna196 As String, ByVal PARAM_196 As Object, _
    ByVal nomecolonna197 As String, ByVal PARAM_197 As Object, _
    ByVal nomecolonna198 As String, ByVal PARAM_198 As Object, _
    ByVal nomecolonna199 As String, ByVal PARAM_199 As Object, _
    ByVal nomecolonna200 As String, ByVal PARAM_200 As Object, _
        ByVal nomecolonna201 As String, ByVal PARAM_201 As Object, _
    ByVal nomecolonna202 As String, ByVal PARAM_202 As Object, _
    ByVal nomecolonna203 As String, ByVal PARAM_203 As Object, _
    ByVal nomecolonna204 As String, ByVal PARAM_204 As Object, _
    ByVal nomecolonna205 As String, ByVal PARAM_205 As Object, _
    ByVal nomecolonna206 As String, ByVal PARAM_206 As Object, _
    ByVal nomecolonna207 As String, ByVal PARAM_207 As Object, _
    ByVal nomecolonna208 As String, ByVal PARAM_208 As Object, _
    ByVal nomecolonna209 As String, ByVal PARAM_209 As Object, _
        ByVal nomecolonna210 As String, ByVal PARAM_210 As Object, _
    ByVal nomecolonna211 As String, ByVal PARAM_211 As Object, _
    ByVal nomecolonna212 As String, ByVal PARAM_212 As Object, _
    ByVal nomecolonna213 As String, ByVal PARAM_213 As Object, _
    ByVal nomecolonna214 As String, ByVal PARAM_214 As Object, _
       ByVal nomecolonna215 As String, ByVal PARAM_215 As Object, _
    ByVal nomecolonna216 As String, ByVal PARAM_216 As Object, _
    ByVal nomecolonna217 As String, ByVal PARAM_217 As Object, _
    ByVal nomecolonna218 As String, ByVal PARAM_218 As Object, _
    ByVal nomecolonna219 As String, ByVal PARAM_219 As Object, _
        ByVal nomecolonna220 As String, ByVal PARAM_220 As Object, _
    ByVal nomecolonna221 As String, ByVal PARAM_221 As Object, _
    ByVal nomecolonna222 As String, ByVal PARAM_222 As Object, _
    ByVal nomecolonna223 As String, ByVal PARAM_223 As Object, _
    ByVal nomecolonna224 As String, ByVal PARAM_224 As Object, _
        ByVal nomecolonna225 As String, ByVal PARAM_225 As Object, _
    ByVal nomecolonna226 As String, ByVal PARAM_226 As Object, _
    ByVal nomecolonna227 As String, ByVal PARAM_227 As Object, _
    ByVal nomecolonna228 As String, ByVal PARAM_228 As Object, _
        ByVal nomecolonna229 As String, ByVal PARAM_229 As Object, _
    ByVal nomecolonna230 As String, ByVal PARAM_230 As Object, _
    ByVal nomecolonna_where As String, ByVal nomeoggetto_uguaglianza As Object)

        Dim stringa_query As String
        stringa_query = "select * from " + nometabella + ""
        'IMPOSTIAMO IL COMANDO PER L'ESECUZIONE DELLA QUERY
        If comando IsNot Nothing Then comando.Dispose()
        ' When comando is Nothing the Dispose step is skipped. Otherwise the command left from the
        ' previous call is released before the field is overwritten. The command built here stays
        ' in comando after this method returns and is not disposed until the next call reaches
        ' this point. If ExecuteNonQuery throws, it stays there with all 231 parameters still
        ' attached. The connection is read from connessione at this moment, so the update runs on
        ' whatever connection that field refers to when the call starts.
        comando = New SqlCeCommand(stringa_query, connessione)
        ' comando gets a new SqlCeCommand on every call, so its Parameters collection starts
        ' empty. The 231 parameters added below therefore never clash with names left over from an
        ' earlier call.
        Dim STRINGA_INSERIMENTO As String
        ' Table and column names are placed into the text as written, with no brackets added. A
        ' name that has a space or matches a reserved word must be passed already bracketed, for
        ' example "[Order]". Only the values travel as parameters. With table "T", columns "A" and
        ' "B" in the first two slots and key "K", the text reads "update T set A = @PARAM_1,B =
        ' @PARAM_2,... where K = @PARAM_WHERE". That is 230 placeholders in the SET list plus one
        ' in the WHERE, 231 in all. A name that is empty or Nothing joins with & as an empty
        ' string. It leaves a gap such as "set  = @PARAM_1", which the engine rejects only when
        ' the statement runs. The WHERE is tested against the row as it was before the update. The
        ' key column may also be one of the 230 set columns, and the row is still found by its old
        ' key. If the key column holds the same value in several rows, every one of them receives
        ' the same 230 values.
        STRINGA_INSERIMENTO = "update " & nometabella & " set " & nomecolonna1 & " = @PARAM_1," & _
                            nomecolonna2 & " = @PARAM_2," & _
                              nomecolonna3 & " = @PARAM_3," & _
                              nomecolonna4 & " = @PARAM_4," & _
                              nomecolonna5 & " = @PARAM_5," & _
                            nomecolonna6 & " = @PARAM_6," & _
                              nomecolonna7 & " = @PARAM_7," & _
                              nomecolonna8 & " = @PARAM_8," & _
                              nomecolonna9 & " = @PARAM_9," & _
                              nomecolonna10 & " = @PARAM_10," & _
                             nomecolonna11 & " = @PARAM_11," & _
                            nomecolonna12 & " = @PARAM_12," & _
                              nomecolonna13 & " = @PARAM_13," & _
                              nomecolonna14 & " = @PARAM_14," & _
                              nomecolonna15 & " = @PARAM_15," & _
                              nomecolonna16 & " = @PARAM_16," & _
                            nomecolonna17 & " = @PARAM_17," & _
                              nomecolonna18 & " = @PARAM_18," & _
                              nomecolonna19 & " = @PARAM_19," & _
                              nomecolonna20 & " = @PARAM_20," & _
                             nomecolonna21 & " = @PARAM_21," & _
                              nomecolonna22 & " = @PARAM_22," & _
                              nomecolonna23 & " = @PARAM_23," & _
                             nomecolonna24 & " = @PARAM_24," & _
                              nomecolonna25 & " = @PARAM_25," & _
                              nomecolonna26 & " = @PARAM_26," & _
                              nomecolonna27 & " = @PARAM_27," & _
                            nomecolonna28 & " = @PARAM_28," & _
                              nomecolonna29 & " = @PARAM_29," & _
                              nomecolonna30 & " = @PARAM_30," & _
                            nomecolonna31 & " = @PARAM_31," & _
                              nomecolonna32 & " = @PARAM_32," & _
                              nomecolonna33 & " = @PARAM_33," & _
                              nomecolonna34 & " = @PARAM_34," & _
                              nomecolonna35 & " = @PARAM_35," & _
                              nomecolonna36 & " = @PARAM_36," & _
                              nomecolonna37 & " = @PARAM_37," & _
                              nomecolonna38 & " = @PARAM_38," & _
                              nomecolonna39 & " = @PARAM_39," & _
                             nomecolonna40 & " = @PARAM_40," & _
                                                        nomecolonna41 & " = @PARAM_41," & _
                              nomecolonna42 & " = @PARAM_42," & _
                              nomecolonna43 & " = @PARAM_43," & _
                              nomecolonna44 & " = @PARAM_44," & _
                              nomecolonna45 & " = @PARAM_45," & _
                              nomecolonna46 & " = @PARAM_46," & _
                              nomecolonna47 & " = @PARAM_47," & _
                            nomecolonna48 & " = @PARAM_48," & _
                              nomecolonna49 & " = @PARAM_49," & _
                              nomecolonna50 & " = @PARAM_50," & _
                             nomecolonna51 & " = @PARAM_51," & _
                              nomecolonna52 & " = @PARAM_52," & _
                              nomecolonna53 & " = @PARAM_53," & _
                              nomecolonna54 & " = @PARAM_54," & _
                              nomecolonna55 & " = @PARAM_55," & _
                              nomecolonna56 & " = @PARAM_56," & _
                              nomecolonna57 & " = @PARAM_57," & _
                              nomecolonna58 & " = @PARAM_58," & _
                              nomecolonna59 & " = @PARAM_59," & _
                             nomecolonna60 & " = @PARAM_60," & _
                              nomecolonna61 & " = @PARAM_61," & _
                              nomecolonna62 & " = @PARAM_62," & _
                              nomecolonna63 & " = @PARAM_63," & _
                              nomecolonna64 & " = @PARAM_64," & _
                              nomecolonna65 & " = @PARAM_65," & _
                              nomecolonna66 & " = @PARAM_66," & _
                              nomecolonna67 & " = @PARAM_67," & _
                              nomecolonna68 & " = @PARAM_68," & _
                              nomecolonna69 & " = @PARAM_69," & _
                               nomecolonna70 & " = @PARAM_70," & _
                              nomecolonna71 & " = @PARAM_71," & _
                              nomecolonna72 & " = @PARAM_72," & _
                              nomecolonna73 & " = @PARAM_73," & _
                              nomecolonna74 & " = @PARAM_74," & _
                              nomecolonna75 & " = @PARAM_75," & _
                              nomecolonna76 & " = @PARAM_76," & _
                              nomecolonna77 & " = @PARAM_77," & _
                              nomecolonna78 & " = @PARAM_78," & _
                              nomecolonna79 & " = @PARAM_79," & _
                             nomecolonna80 & " = @PARAM_80," & _
                          nomecolonna81 & " = @PARAM_81," & _
                              nomecolonna82 & " = @PARAM_82," & _
                              nomecolonna83 & " = @PARAM_83," & _
                              nomecolonna84 & " = @PARAM_84," & _
                              nomecolonna85 & " = @PARAM_85," & _
                              nomecolonna86 & " = @PARAM_86," & _
                              nomecolonna87 & " = @PARAM_87," & _
                              nomecolonna88 & " = @PARAM_88," & _
                              nomecolonna89 & " = @PARAM_89," & _
                             nomecolonna90 & " = @PARAM_90," & _
                            nomecolonna91 & " = @PARAM_91," & _
                              nomecolonna92 & " = @PARAM_92," & _
                              nomecolonna93 & " = @PARAM_93," & _
                              nomecolonna94 & " = @PARAM_94," & _
                              nomecolonna95 & " = @PARAM_95," & _
                              nomecolonna96 & " = @PARAM_96," & _
                              nomecolonna97 & " = @PARAM_97," & _
                              nomecolonna98 & " = @PARAM_98," & _
                              nomecolonna99 & " = @PARAM_99," & _
                             nomecolonna100 & " = @PARAM_100," & _
                              nomecolonna101 & " = @PARAM_101," & _
                              nomecolonna102 & " = @PARAM_102," & _
                              nomecolonna103 & " = @PARAM_103," & _
                              nomecolonna104 & " = @PARAM_104," & _
                              nomecolonna105 & " = @PARAM_105," & _
                              nomecolonna106 & " = @PARAM_106," & _
                              nomecolonna107 & " = @PARAM_107," & _
                              nomecolonna108 & " = @PARAM_108," & _
                              nomecolonna109 & " = @PARAM_109," & _
                            nomecolonna110 & " = @PARAM_110," & _
                              nomecolonna111 & " = @PARAM_111," & _
                              nomecolonna112 & " = @PARAM_112," & _
                              nomecolonna113 & " = @PARAM_113," & _
                              nomecolonna114 & " = @PARAM_114," & _
                              nomecolonna115 & " = @PARAM_115," & _
                              nomecolonna116 & " = @PARAM_116," & _
                              nomecolonna117 & " = @PARAM_117," & _
                              nomecolonna118 & " = @PARAM_118," & _
                              nomecolonna119 & " = @PARAM_119," & _
                             nomecolonna120 & " = @PARAM_120," & _
                              nomecolonna121 & " = @PARAM_121," & _
                              nomecolonna122 & " = @PARAM_122," & _
                              nomecolonna123 & " = @PARAM_123," & _
                              nomecolonna124 & " = @PARAM_124," & _
                            nomecolonna125 & " = @PARAM_125," & _
                              nomecolonna126 & " = @PARAM_126," & _
                              nomecolonna127 & " = @PARAM_127," & _
                              nomecolonna128 & " = @PARAM_128," & _
                              nomecolonna129 & " = @PARAM_129," & _
                              nomecolonna130 & " = @PARAM_130," & _
                         nomecolonna131 & " = @PARAM_131," & _
                        nomecolonna132 & " = @PARAM_132, " & _
 nomecolonna133 & " = @PARAM_133," & _
                                           nomecolonna134 & " = @PARAM_134," & _
                              nomecolonna135 & " = @PARAM_135," & _
                              nomecolonna136 & " = @PARAM_136," & _
                              nomecolonna137 & " = @PARAM_137," & _
                              nomecolonna138 & " = @PARAM_138," & _
                              nomecolonna139 & " = @PARAM_139," & _
                              nomecolonna140 & " = @PARAM_140," & _
                              nomecolonna141 & " = @PARAM_141," & _
                              nomecolonna142 & " = @PARAM_142," & _
                             nomecolonna143 & " = @PARAM_143," & _
                              nomecolonna144 & " = @PARAM_144," & _
                              nomecolonna145 & " = @PARAM_145," & _
                              nomecolonna146 & " = @PARAM_146," & _
                              nomecolonna147 & " = @PARAM_147," & _
                                nomecolonna148 & " = @PARAM_148," & _
                              nomecolonna149 & " = @PARAM_149," & _
                              nomecolonna150 & " = @PARAM_150," & _
                              nomecolonna151 & " = @PARAM_151," & _
                              nomecolonna152 & " = @PARAM_152," & _
                              nomecolonna153 & " = @PARAM_153," & _
                              nomecolonna154 & " = @PARAM_154," & _
                              nomecolonna155 & " = @PARAM_155," & _
                              nomecolonna156 & " = @PARAM_156," & _
                               nomecolonna157 & " = @PARAM_157," & _
                              nomecolonna158 & " = @PARAM_158," & _
                              nomecolonna159 & " = @PARAM_159," & _
                              nomecolonna160 & " = @PARAM_160," & _
                              nomecolonna161 & " = @PARAM_161," & _
                              nomecolonna162 & " = @PARAM_162," & _
                              nomecolonna163 & " = @PARAM_163," & _
                              nomecolonna164 & " = @PARAM_164," & _
                              nomecolonna165 & " = @PARAM_165," & _
                                nomecolonna166 & " = @PARAM_166," & _
                              nomecolonna167 & " = @PARAM_167," & _
                              nomecolonna168 & " = @PARAM_168," & _
                              nomecolonna169 & " = @PARAM_169," & _
                              nomecolonna170 & " = @PARAM_170," & _
                              nomecolonna171 & " = @PARAM_171," & _
                              nomecolonna172 & " = @PARAM_172," & _
                              nomecolonna173 & " = @PARAM_173," & _
                              nomecolonna174 & " = @PARAM_174," & _
                             nomecolonna175 & " = @PARAM_175," & _
                          nomecolonna176 & " = @PARAM_176," & _
                              nomecolonna177 & " = @PARAM_177," & _
                              nomecolonna178 & " = @PARAM_178," & _
                              nomecolonna179 & " = @PARAM_179," & _
                              nomecolonna180 & " = @PARAM_180," & _
                              nomecolonna181 & " = @PARAM_181," & _
                              nomecolonna182 & " = @PARAM_182," & _
                              nomecolonna183 & " = @PARAM_183," & _
                              nomecolonna184 & " = @PARAM_184," & _
                              nomecolonna185 & " = @PARAM_185," & _
                              nomecolonna186 & " = @PARAM_186," & _
                              nomecolonna187 & " = @PARAM_187," & _
                              nomecolonna188 & " = @PARAM_188," & _
                              nomecolonna189 & " = @PARAM_189," & _
                              nomecolonna190 & " = @PARAM_190," & _
                              nomecolonna191 & " = @PARAM_191," & _
                              nomecolonna192 & " = @PARAM_192," & _
                              nomecolonna193 & " = @PARAM_193," & _
                              nomecolonna194 & " = @PARAM_194," & _
                              nomecolonna195 & " = @PARAM_195," & _
                              nomecolonna196 & " = @PARAM_196," & _
                              nomecolonna197 & " = @PARAM_197," & _
                              nomecolonna198 & " = @PARAM_198," & _
                              nomecolonna199 & " = @PARAM_199," & _
                              nomecolonna200 & " = @PARAM_200," & _
                             nomecolonna201 & " = @PARAM_201," & _
                              nomecolonna202 & " = @PARAM_202," & _
                              nomecolonna203 & " = @PARAM_203," & _
                              nomecolonna204 & " = @PARAM_204," & _
                              nomecolonna205 & " = @PARAM_205," & _
                              nomecolonna206 & " = @PARAM_206," & _
                              nomecolonna207 & " = @PARAM_207," & _
                                 nomecolonna208 & " = @PARAM_208," & _
                              nomecolonna209 & " = @PARAM_209," & _
                              nomecolonna210 & " = @PARAM_210," & _
                              nomecolonna211 & " = @PARAM_211," & _
                              nomecolonna212 & " = @PARAM_212," & _
                              nomecolonna213 & " = @PARAM_213," & _
                              nomecolonna214 & " = @PARAM_214," & _
                              nomecolonna215 & " = @PARAM_215," & _
                              nomecolonna216 & " = @PARAM_216," & _
                               nomecolonna217 & " = @PARAM_217," & _
                              nomecolonna218 & " = @PARAM_218," & _
                              nomecolonna219 & " = @PARAM_219," & _
                              nomecolonna220 & " = @PARAM_220," & _
                              nomecolonna221 & " = @PARAM_221," & _
                              nomecolonna222 & " = @PARAM_222," & _
                              nomecolonna223 & " = @PARAM_223," & _
                              nomecolonna224 & " = @PARAM_224," & _
                              nomecolonna225 & " = @PARAM_225," & _
                             nomecolonna226 & " = @PARAM_226," & _
                              nomecolonna227 & " = @PARAM_227," & _
                              nomecolonna228 & " = @PARAM_228," & _
                              nomecolonna229 & " = @PARAM_229," & _
                              nomecolonna230 & " = @PARAM_230 where " & nomecolonna_where & " = @PARAM_WHERE"

        ' Each name here must match its placeholder in STRINGA_INSERIMENTO character for
        ' character. If one side is renumbered without the other, a placeholder is left with no
        ' value, and the statement fails at ExecuteNonQuery instead of here. AddWithValue takes
        ' the parameter's type from the runtime type of the Object passed, not from the column.
        ' Each value must be of a type the engine can convert to its column's type, or the whole
        ' statement fails. Pass DBNull.Value to store NULL in a column.
        comando.Parameters.AddWithValue("@PARAM_1", PARAM_1)
        ' The number inside each parameter name is the only link between a value and its column.
        ' "@PARAM_2" fills the placeholder that the text put after nomecolonna2. A slip such as
        ' AddWithValue("@PARAM_2", PARAM_3) still compiles and runs. It writes PARAM_3's value
        ' into the column named by nomecolonna2, and PARAM_2's value is never sent. Reading down
        ' this run, the number in the name, the argument's number and the call's position in the
        ' run should all agree. For example, @PARAM_2 is the second Add call.
        comando.Parameters.AddWithValue("@PARAM_2", PARAM_2)
        ' Because every PARAM_N is declared As Object, a value-type argument arrives boxed, and
        ' AddWithValue sees its boxed type. A caller passing the Integer 5 produces an integer
        ' parameter. Passing the String "5" produces a string parameter, which reaches an integer
        ' column only through the engine's own conversion. "abc" would fail that conversion and
        ' stop the whole statement.
        comando.Parameters.AddWithValue("@PARAM_3", PARAM_3)
        comando.Parameters.AddWithValue("@PARAM_4", PARAM_4)
        ' A worked case shows old and new key values kept apart. Suppose nomecolonna5 is "K" with
        ' PARAM_5 = 8, and nomecolonna_where is also "K" with key value 7. @PARAM_5 carries 8 into
        ' the SET list, while @PARAM_WHERE separately carries 7 into the WHERE. The row whose K
        ' was 7 ends with K = 8, and a row that already had K = 8 is left alone.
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
        ' Every right-hand side in the SET list is a parameter, never another column. The 230
        ' assignments therefore do not read each other's new values, and their order in the text
        ' does not change the result. Swapping two lines here or two pairs in the text changes
        ' nothing as long as each name stays matched with its own number.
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
        comando.Parameters.AddWithValue("@PARAM_69", PARAM_69)
        comando.Parameters.AddWithValue("@PARAM_70", PARAM_70)
        comando.Parameters.AddWithValue("@PARAM_71", PARAM_71)
        ' A Date passed as a DateTime value travels as a date parameter, so no date text is
        ' formatted or parsed on the way. The same date passed as a String relies on the engine
        ' parsing that text into the column's date type. How that parse turns out depends on the
        ' string's format, not on anything in this method.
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
        ' The 230 assignments and the WHERE form one UPDATE statement. When the engine rejects one
        ' value, for example a string that cannot convert to a numeric column, the statement fails
        ' as a whole, and no matched row keeps some of the new values.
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
        ' In the statement text the pair for nomecolonna132 is followed by a comma and an extra
        ' space before nomecolonna133. SQL ignores that whitespace, so the placeholder is still
        ' exactly "@PARAM_132", and the name used here must stay spelled that way.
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
        ' Parameters are added only, never read back or changed, so after the last Add the
        ' collection holds exactly 231 entries, 230 for the SET list and one for the key. Adding a
        ' further pair means one more argument pair in the signature, one more "name = @PARAM_n"
        ' clause in the text and one more Add call in this run, all carrying the same new number.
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
        comando.Parameters.AddWithValue("@PARAM_225", PARAM_225)
        comando.Parameters.AddWithValue("@PARAM_226", PARAM_226)
        comando.Parameters.AddWithValue("@PARAM_227", PARAM_227)
        comando.Parameters.AddWithValue("@PARAM_228", PARAM_228)
        comando.Parameters.AddWithValue("@PARAM_229", PARAM_229)
        ' @PARAM_230 is the last entry of the SET list. In the text its placeholder is the only
        ' one followed by " where " instead of a comma. A column added after it needs a comma
        ' placed after "@PARAM_230" in the text, and its Add call belongs before the key's so the
        ' key stays the last parameter added.
        comando.Parameters.AddWithValue("@PARAM_230", PARAM_230)
        ' The key is compared with =, and in SQL a NULL never equals anything, NULL included. A
        ' DBNull.Value here matches no row, and the update changes nothing. The runtime type of
        ' the key value should match the key column so that the comparison does not depend on a
        ' conversion.
        comando.Parameters.AddWithValue("@PARAM_WHERE", nomeoggetto_uguaglianza)
        ' Setting CommandText leaves the Parameters collection as it is, so assigning the text
        ' after the parameters have been added is fine. It only has to happen before
        ' ExecuteNonQuery.
        comando.CommandText = STRINGA_INSERIMENTO
        ' The count of affected rows is discarded. A key that matches no row completes without
        ' error and without change, and the caller cannot tell that case apart from a real write.
        comando.ExecuteNonQuery()

    End Sub
End Class
