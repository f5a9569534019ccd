Imports System.Drawing.Printing
Imports PCDBComn
Imports ECTSerialPortComm
Imports PCOrgSettings
Imports ErrorHandler


Partial Public Class clsGaltatroComm

#Region " Copy Data From Device "

    ''' <summary>
    ''' Receives the whole reply rather than byte pairs, so any length check for the digital input
    ''' data belongs to FillByte_DigitalInputData. If it throws, the error is logged and False is
    ''' returned.
    ''' </summary>
    Private Function DeviceToStructure_DigitalInputData(ByVal OutData As Byte()) As Boolean
        Try
            ' The array is passed on whole, first three bytes included, while every register block
            ' below passes only single bytes taken from index 3 onward.
            FillByte_DigitalInputData(OutData)
            ' This line is reached only when FillByte_DigitalInputData returns normally; this
            ' method does not check for Nothing or a short array, so whether those fail depends on
            ' that filler.
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Copies the reply block for registers 100 to 104. The register at position k of the block (k
    ''' from 0 to 4) is read from OutData(3 + 2k) and OutData(4 + 2k). For example, register 102 has
    ''' k = 2, so its bytes are at indexes 7 and 8. Every DeviceToStructure_ routine below uses this
    ''' same layout for its own starting register.
    ''' </summary>
    Private Function DeviceToStructure_100to104(ByVal OutData As Byte()) As Boolean
        Try
            ' The first three bytes of the reply never reach a filler; register data starts at
            ' index 3. Each filler receives its two bytes as they are, and combining them into a
            ' value is left to the filler.
            FillByte_100(OutData(3), OutData(4))
            ' The fillers run in register order. If one throws, the registers before it have
            ' already been written and the ones after it are not touched, so a failure can leave
            ' the records partly updated.
            FillByte_101(OutData(5), OutData(6))
            FillByte_102(OutData(7), OutData(8))
            FillByte_103(OutData(9), OutData(10))
            ' Index 12 is the highest byte read, so a full five-register block needs at least 13
            ' bytes. A shorter array or Nothing throws here, and the exception is caught below.
            FillByte_104(OutData(11), OutData(12))
            ' This line is reached only when every filler returned without throwing.
            Return True
        Catch ex As Exception
            ' Nothing is returned after logging, so the Function ends with the Boolean default,
            ' False. Callers learn of a failure from the result, because no exception reaches
            ' them.
            clsErrorHandler.LogError(ex)
        End Try
    End Function

#End Region
#Region "105"
    ''' <summary>
    ''' Same layout as the 100 to 104 block. For example, register 107 has k = 2 and is read from
    ''' indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_105to109(ByVal OutData As Byte()) As Boolean
        ' Each OutData(...) argument is read before its filler is entered. An index past the end
        ' therefore throws before that register's filler starts, never partway through it.
        Try
            FillByte_105(OutData(3), OutData(4))
            FillByte_106(OutData(5), OutData(6))
            FillByte_107(OutData(7), OutData(8))
            FillByte_108(OutData(9), OutData(10))
            ' Register 109 has k = 4, so 3 + 2 × 4 gives indexes 11 and 12. A reply shorter than
            ' 13 bytes throws here after registers 105 to 108 are written, and the method returns
            ' False.
            FillByte_109(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Only the byte pairs at 3-4 and 11-12 are read. Because index 12 is still used, this block
    ''' also needs at least 13 bytes.
    ''' </summary>
    Private Function DeviceToStructure_110to114(ByVal OutData As Byte()) As Boolean
        ' Under the shared layout, registers 111 to 113 would sit at indexes 5 to 10. Those bytes
        ' are skipped, and this routine calls no filler for those registers.
        Try
            FillByte_110(OutData(3), OutData(4))
            ' With a 12-byte reply (indexes 0 to 11), FillByte_110 has already run when
            ' OutData(12) throws here. Register 110 is updated, register 114 is not, and the
            ' method returns False.
            FillByte_114(OutData(11), OutData(12))


            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' This is a full five-register block: register 115 is read from indexes 3 and 4, and register
    ''' 119 from indexes 11 and 12. It needs at least 13 bytes.
    ''' </summary>
    Private Function DeviceToStructure_115to119(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_115(OutData(3), OutData(4))
            FillByte_116(OutData(5), OutData(6))
            FillByte_117(OutData(7), OutData(8))
            FillByte_118(OutData(9), OutData(10))
            ' If FillByte_119 itself throws, registers 115 to 118 are already written. The catch
            ' below logs the error, and the method returns False wherever in the sequence the
            ' failure happened.
            FillByte_119(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 123 has k = 3, so 3 + 2 × 3 gives indexes 9 and 10. The other four registers follow
    ''' the same offsets in register order.
    ''' </summary>
    Private Function DeviceToStructure_120to124(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_120(OutData(3), OutData(4))
            FillByte_121(OutData(5), OutData(6))
            FillByte_122(OutData(7), OutData(8))
            FillByte_123(OutData(9), OutData(10))
            FillByte_124(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            ' One handler catches any exception, whether an index error from OutData or one raised
            ' inside a filler. The Boolean result alone does not tell the caller which register
            ' failed.
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 126 has k = 1, so 3 + 2 × 1 gives indexes 5 and 6. The whole block again needs 13
    ''' bytes.
    ''' </summary>
    Private Function DeviceToStructure_125to129(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_125(OutData(3), OutData(4))
            FillByte_126(OutData(5), OutData(6))
            FillByte_127(OutData(7), OutData(8))
            FillByte_128(OutData(9), OutData(10))
            FillByte_129(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Reading starts at index 7, but index 12 is still the highest byte read, so at least 13 bytes
    ''' are required.
    ''' </summary>
    Private Function DeviceToStructure_130to134(ByVal OutData As Byte()) As Boolean
        ' Registers 130 and 131 would occupy indexes 3 to 6. Those bytes are not read, and neither
        ' register's filler is called here.
        Try


            ' Index 7 is 3 + 2 × 2, so k = 2 matches register 132 in the block that starts at 130.
            FillByte_132(OutData(7), OutData(8))
            ' A 9-byte reply (indexes 0 to 8) lets FillByte_132 run, then throws when OutData(9)
            ' is read here. Registers 133 and 134 stay unwritten, and False is returned.
            FillByte_133(OutData(9), OutData(10))
            FillByte_134(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 138 has k = 3, so it is read from indexes 9 and 10. This block is full and needs 13
    ''' bytes.
    ''' </summary>
    Private Function DeviceToStructure_135to139(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_135(OutData(3), OutData(4))
            FillByte_136(OutData(5), OutData(6))
            FillByte_137(OutData(7), OutData(8))
            FillByte_138(OutData(9), OutData(10))
            FillByte_139(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 144 has k = 4, so 3 + 8 gives indexes 11 and 12, the last pair read.
    ''' </summary>
    Private Function DeviceToStructure_140to144(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_140(OutData(3), OutData(4))
            FillByte_141(OutData(5), OutData(6))
            FillByte_142(OutData(7), OutData(8))
            FillByte_143(OutData(9), OutData(10))
            FillByte_144(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 145 has k = 0 and uses indexes 3 and 4, the same position register 100 has in its
    ''' block. Positions count from each block's first register, not from an absolute register
    ''' number.
    ''' </summary>
    Private Function DeviceToStructure_145to149(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_145(OutData(3), OutData(4))
            FillByte_146(OutData(5), OutData(6))
            FillByte_147(OutData(7), OutData(8))
            FillByte_148(OutData(9), OutData(10))
            FillByte_149(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 151 has k = 1, so it is read from indexes 5 and 6.
    ''' </summary>
    Private Function DeviceToStructure_150to154(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_150(OutData(3), OutData(4))
            FillByte_151(OutData(5), OutData(6))
            FillByte_152(OutData(7), OutData(8))
            FillByte_153(OutData(9), OutData(10))
            FillByte_154(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 157 has k = 2, so 3 + 4 gives indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_155to159(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_155(OutData(3), OutData(4))
            FillByte_156(OutData(5), OutData(6))
            FillByte_157(OutData(7), OutData(8))
            FillByte_158(OutData(9), OutData(10))
            FillByte_159(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 164 has k = 4 and is read from indexes 11 and 12. A 12-byte reply writes 160 to
    ''' 163, then returns False.
    ''' </summary>
    Private Function DeviceToStructure_160to164(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_160(OutData(3), OutData(4))
            FillByte_161(OutData(5), OutData(6))
            FillByte_162(OutData(7), OutData(8))
            FillByte_163(OutData(9), OutData(10))
            FillByte_164(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' This is a full block: register 165 is read from indexes 3 and 4, through register 169 from
    ''' 11 and 12.
    ''' </summary>
    Private Function DeviceToStructure_165to169(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_165(OutData(3), OutData(4))
            FillByte_166(OutData(5), OutData(6))
            FillByte_167(OutData(7), OutData(8))
            FillByte_168(OutData(9), OutData(10))
            FillByte_169(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 172 has k = 2, so it is read from indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_170to174(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_170(OutData(3), OutData(4))
            FillByte_171(OutData(5), OutData(6))
            FillByte_172(OutData(7), OutData(8))
            FillByte_173(OutData(9), OutData(10))
            FillByte_174(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 178 has k = 3, so 3 + 6 gives indexes 9 and 10.
    ''' </summary>
    Private Function DeviceToStructure_175to179(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_175(OutData(3), OutData(4))
            FillByte_176(OutData(5), OutData(6))
            FillByte_177(OutData(7), OutData(8))
            FillByte_178(OutData(9), OutData(10))
            FillByte_179(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Only register 180 of this block is copied. Registers 181 to 184 get no filler call from this
    ''' routine.
    ''' </summary>
    Private Function DeviceToStructure_180to184(ByVal OutData As Byte()) As Boolean
        Try
            ' Only indexes 3 and 4 are read here, so a reply of 5 bytes is enough for this block
            ' to succeed.
            FillByte_180(OutData(3), OutData(4))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The Try holds only Return True, so nothing inside it can throw. The method returns True for
    ''' any OutData, including Nothing or an empty array, and writes none of registers 185 to 189.
    ''' </summary>
    Private Function DeviceToStructure_185to189(ByVal OutData As Byte()) As Boolean
        Try
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' As in the 185 block, this returns True for any input and writes none of registers 190 to
    ''' 194.
    ''' </summary>
    Private Function DeviceToStructure_190to194(ByVal OutData As Byte()) As Boolean
        Try
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' This likewise returns True for any input and writes none of registers 195 to 199.
    ''' </summary>
    Private Function DeviceToStructure_195to199(ByVal OutData As Byte()) As Boolean
        Try
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The highest byte read in this block is index 10, so at least 11 bytes are required.
    ''' </summary>
    Private Function DeviceToStructure_200to204(ByVal OutData As Byte()) As Boolean
        ' Register 204 would be at indexes 11 and 12. Those bytes are not read, so an 11- or
        ' 12-byte reply still returns True here and register 204 is left unwritten.
        Try

            FillByte_200(OutData(3), OutData(4))
            FillByte_201(OutData(5), OutData(6))
            FillByte_202(OutData(7), OutData(8))
            FillByte_203(OutData(9), OutData(10))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

#End Region
    ''' <summary>
    ''' Register 209 has k = 4, so it is read from indexes 11 and 12. Unlike the 200 block, this one
    ''' needs all 13 bytes.
    ''' </summary>
    Private Function DeviceToStructure_205to209(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_205(OutData(3), OutData(4))
            FillByte_206(OutData(5), OutData(6))
            FillByte_207(OutData(7), OutData(8))
            FillByte_208(OutData(9), OutData(10))
            FillByte_209(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The first byte read is index 5, for register 211, which keeps the 3 + 2k position for k = 1.
    ''' Index 12 is still the highest byte read.
    ''' </summary>
    Private Function DeviceToStructure_210to214(ByVal OutData As Byte()) As Boolean
        ' Register 210 would occupy indexes 3 and 4. Those bytes are skipped, so FillByte_211 is
        ' the first filler to run and register 210 is not written here.
        Try
            FillByte_211(OutData(5), OutData(6))
            FillByte_212(OutData(7), OutData(8))
            FillByte_213(OutData(9), OutData(10))
            FillByte_214(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 217 has k = 2, so it is read from indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_215to219(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_215(OutData(3), OutData(4))
            FillByte_216(OutData(5), OutData(6))
            FillByte_217(OutData(7), OutData(8))
            FillByte_218(OutData(9), OutData(10))
            FillByte_219(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 224 has k = 4, so it is read from indexes 11 and 12. This is a full block.
    ''' </summary>
    Private Function DeviceToStructure_220to224(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_220(OutData(3), OutData(4))
            FillByte_221(OutData(5), OutData(6))
            FillByte_222(OutData(7), OutData(8))
            FillByte_223(OutData(9), OutData(10))
            FillByte_224(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 226 has k = 1, so 3 + 2 gives indexes 5 and 6.
    ''' </summary>
    Private Function DeviceToStructure_225to229(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_225(OutData(3), OutData(4))
            FillByte_226(OutData(5), OutData(6))
            FillByte_227(OutData(7), OutData(8))
            FillByte_228(OutData(9), OutData(10))
            FillByte_229(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 233 has k = 3, so it is read from indexes 9 and 10.
    ''' </summary>
    Private Function DeviceToStructure_230to234(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_230(OutData(3), OutData(4))
            FillByte_231(OutData(5), OutData(6))
            FillByte_232(OutData(7), OutData(8))
            FillByte_233(OutData(9), OutData(10))
            FillByte_234(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 235 has k = 0, so it is read from indexes 3 and 4, the first pair after the three
    ''' bytes no filler receives.
    ''' </summary>
    Private Function DeviceToStructure_235to239(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_235(OutData(3), OutData(4))
            FillByte_236(OutData(5), OutData(6))
            FillByte_237(OutData(7), OutData(8))
            FillByte_238(OutData(9), OutData(10))
            FillByte_239(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 242 has k = 2, so it is read from indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_240to244(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_240(OutData(3), OutData(4))
            FillByte_241(OutData(5), OutData(6))
            FillByte_242(OutData(7), OutData(8))
            FillByte_243(OutData(9), OutData(10))
            FillByte_244(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 249 has k = 4, so it is read from indexes 11 and 12. A short reply writes the
    ''' earlier registers and then returns False.
    ''' </summary>
    Private Function DeviceToStructure_245to249(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_245(OutData(3), OutData(4))
            FillByte_246(OutData(5), OutData(6))
            FillByte_247(OutData(7), OutData(8))
            FillByte_248(OutData(9), OutData(10))
            FillByte_249(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 253 has k = 3, so 3 + 6 gives indexes 9 and 10.
    ''' </summary>
    Private Function DeviceToStructure_250to254(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_250(OutData(3), OutData(4))
            FillByte_251(OutData(5), OutData(6))
            FillByte_252(OutData(7), OutData(8))
            FillByte_253(OutData(9), OutData(10))
            FillByte_254(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 256 has k = 1, so it is read from indexes 5 and 6.
    ''' </summary>
    Private Function DeviceToStructure_255to259(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_255(OutData(3), OutData(4))
            FillByte_256(OutData(5), OutData(6))
            FillByte_257(OutData(7), OutData(8))
            FillByte_258(OutData(9), OutData(10))
            FillByte_259(OutData(11), OutData(12))


            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 263 has k = 3, so it is read from indexes 9 and 10. This is a full block needing 13
    ''' bytes.
    ''' </summary>
    Private Function DeviceToStructure_260to264(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_260(OutData(3), OutData(4))
            FillByte_261(OutData(5), OutData(6))
            FillByte_262(OutData(7), OutData(8))
            FillByte_263(OutData(9), OutData(10))
            FillByte_264(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 267 has k = 2, so it is read from indexes 7 and 8.
    ''' </summary>
    Private Function DeviceToStructure_265to269(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_265(OutData(3), OutData(4))
            FillByte_266(OutData(5), OutData(6))
            FillByte_267(OutData(7), OutData(8))
            FillByte_268(OutData(9), OutData(10))
            FillByte_269(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 274 has k = 4, so 3 + 8 gives indexes 11 and 12.
    ''' </summary>
    Private Function DeviceToStructure_270to274(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_270(OutData(3), OutData(4))
            FillByte_271(OutData(5), OutData(6))
            FillByte_272(OutData(7), OutData(8))
            FillByte_273(OutData(9), OutData(10))
            FillByte_274(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 276 has k = 1, so it is read from indexes 5 and 6.
    ''' </summary>
    Private Function DeviceToStructure_275to279(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_275(OutData(3), OutData(4))
            FillByte_276(OutData(5), OutData(6))
            FillByte_277(OutData(7), OutData(8))
            FillByte_278(OutData(9), OutData(10))
            FillByte_279(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 280 has k = 0, so it is read from indexes 3 and 4.
    ''' </summary>
    Private Function DeviceToStructure_280to284(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_280(OutData(3), OutData(4))
            FillByte_281(OutData(5), OutData(6))
            FillByte_282(OutData(7), OutData(8))
            FillByte_283(OutData(9), OutData(10))
            FillByte_284(OutData(11), OutData(12))
            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 288 has k = 3, so it is read from indexes 9 and 10.
    ''' </summary>
    Private Function DeviceToStructure_285to289(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_285(OutData(3), OutData(4))
            FillByte_286(OutData(5), OutData(6))
            FillByte_287(OutData(7), OutData(8))
            FillByte_288(OutData(9), OutData(10))
            FillByte_289(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' The highest byte read in this block is index 8, so at least 9 bytes are required.
    ''' </summary>
    Private Function DeviceToStructure_290to294(ByVal OutData As Byte()) As Boolean
        ' Registers 293 and 294 would sit at indexes 9 to 12. They are not read, so a 9-byte reply
        ' is enough for True, and those two registers are left unwritten here.
        Try
            FillByte_290(OutData(3), OutData(4))
            FillByte_291(OutData(5), OutData(6))
            FillByte_292(OutData(7), OutData(8))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 297 has k = 2, so it is read from indexes 7 and 8. This is a full block.
    ''' </summary>
    Private Function DeviceToStructure_295to299(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_295(OutData(3), OutData(4))
            FillByte_296(OutData(5), OutData(6))
            FillByte_297(OutData(7), OutData(8))
            FillByte_298(OutData(9), OutData(10))
            FillByte_299(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    Private Function DeviceToStructure_300to304(ByVal OutData As Byte()) As Boolean
        Try
            ' Register 300 is at the start of its block, so it is read from indexes 3 and 4,
            ' following the same 3 + 2k rule as every other block.
            FillByte_300(OutData(3), OutData(4))
            FillByte_301(OutData(5), OutData(6))
            FillByte_302(OutData(7), OutData(8))
            FillByte_303(OutData(9), OutData(10))
            FillByte_304(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 308 has k = 3, so it is read from indexes 9 and 10.
    ''' </summary>
    Private Function DeviceToStructure_305to309(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_305(OutData(3), OutData(4))
            FillByte_306(OutData(5), OutData(6))
            FillByte_307(OutData(7), OutData(8))
            FillByte_308(OutData(9), OutData(10))
            FillByte_309(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function

    ''' <summary>
    ''' Register 312 has k = 2, so it is read from indexes 7 and 8. The full block needs 13 bytes.
    ''' </summary>
    Private Function DeviceToStructure_310to314(ByVal OutData As Byte()) As Boolean
        Try
            FillByte_310(OutData(3), OutData(4))
            FillByte_311(OutData(5), OutData(6))
            FillByte_312(OutData(7), OutData(8))
            FillByte_313(OutData(9), OutData(10))
            ' No block here reads past index 12. A longer reply is accepted, and its extra bytes
            ' are ignored.
            FillByte_314(OutData(11), OutData(12))

            Return True
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Function


End Class
