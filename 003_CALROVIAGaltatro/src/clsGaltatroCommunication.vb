Imports ErrorHandler
Imports DevExpress.XtraEditors
Imports ECTSerialPortComm
Imports CALROVIA.Galtatro.mdlGaltatroCommon

Partial Public Class clsGaltatroComm

#Region "Code"

    ''' <summary>
    ''' Reads the five parameters 165 to 169 from the controller in one request. Returns True
    ''' only when a reply of exactly 15 bytes came back and was passed to
    ''' DeviceToStructure_165to169. A rejected reply and a logged exception both give False, so
    ''' the caller cannot tell them apart from the result.
    ''' </summary>
    Public Function ReadFrom_165to169() As Boolean

        Dim Result() As Byte
        ' The one-element array has Length 1, so if SendFrame leaves temp as it is, the length
        ' test below fails and nothing is copied.
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_165To169

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            ' All three conditions must hold before any value is copied. A reply of any other
            ' length, shorter or longer than 15 bytes, is rejected as a whole, so this method
            ' never passes part of a block on.
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                ' Copying happens only here, after the length check. On every other path this
                ' method leaves the values already held for parameters 165 to 169 untouched.
                DeviceToStructure_165to169(temp)
                Return True
            Else
                ' False here covers both a send that reported failure and a reply of the wrong
                ' length.
                Return False
            End If
        Catch ex As Exception
            ' The exception is logged and not rethrown. The function then reaches End Function
            ' without a Return, so Visual Basic returns the default Boolean value, False, the
            ' same result as a rejected reply.
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 170 to 174, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_170to174, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_170to174() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_170To174

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_170to174(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 175 to 179, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_175to179, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_175to179() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_175To179

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_175to179(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 180 to 184, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_180to184, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_180to184() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_180To184

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_180to184(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 185 to 189, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_185to189, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_185to189() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_185To189

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_185to189(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 190 to 194, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_190to194, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_190to194() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_190To194

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_190to194(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 195 to 199, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_195to199, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_195to199() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_195To199

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_195to199(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 200 to 204, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_200to204, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_200to204() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_200To204

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_200to204(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 210 to 214, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_210to214, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_210to214() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_210To214

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_210to214(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 215 to 219, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_215to219, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_215to219() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_215To219

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_215to219(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 220 to 224, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_220to224, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_220to224() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_220To224

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_220to224(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 225 to 229, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_225to229, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_225to229() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_225To229

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_225to229(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 230 to 234, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_230to234, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_230to234() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_230To234

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_230to234(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 235 to 239, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_235to239, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_235to239() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_235To239

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_235to239(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 240 to 244, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_240to244, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_240to244() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_240To244

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_240to244(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 245 to 249, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_245to249, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_245to249() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_245To249

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_245to249(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 250 to 254, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_250to254, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_250to254() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_250To254

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_250to254(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 255 to 259, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_255to259, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_255to259() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_255To259

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_255to259(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 260 to 264, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_260to264, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_260to264() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_260To264

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_260to264(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 265 to 269, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_265to269, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_265to269() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_265To269

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_265to269(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 270 to 274, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_270to274, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_270to274() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_270To274

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_270to274(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 275 to 279, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_275to279, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_275to279() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_275To279

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_275to279(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 280 to 284, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_280to284, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_280to284() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_280To284

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_280to284(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 285 to 289, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_285to289, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_285to289() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_285To289

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_285to289(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 290 to 294, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_290to294, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_290to294() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_290To294

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_290to294(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 295 to 299, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_295to299, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_295to299() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_295To299

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_295to299(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 300 to 304, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_300to304, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_300to304() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_300To304

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_300to304(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 305 to 309, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_305to309, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_305to309() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_305To309

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_305to309(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 310 to 314, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_310to314, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_310to314() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_310To314

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_310to314(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 315 to 319, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_315to319, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_315to319() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_315To319

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_315to319(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 320 to 324, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_320to324, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_320to324() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_320To324

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_320to324(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 325 to 329, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_325to329, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_325to329() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_325To329

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_325to329(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 330 to 334, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_330to334, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_330to334() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_330To334

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_330to334(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 335 to 339, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_335to339, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_335to339() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_335To339

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_335to339(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 340 to 344, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_340to344, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_340to344() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_340To344

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_340to344(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Parameters 345 to 349, same rules as ReadFrom_165to169: only a 15-byte reply reaches
    ''' DeviceToStructure_345to349, anything else gives False.
    ''' </summary>
    Public Function ReadFrom_345to349() As Boolean

        Dim Result() As Byte
        Dim temp() As Byte = New Byte(0) {}
        Dim Failure As String
        Dim bln As Boolean
        Try
            'Init
            Failure = ""

            'Get the Ok frame from the Galtatro
            Result = InData_345To349

            'Only after the configuration valid the data.
            bln = PortCommunication.SendFrame(Result, temp, Failure, -1)
            If bln = True And temp IsNot Nothing And temp.Length = 15 Then
                DeviceToStructure_345to349(temp)
                Return True
            Else
                Return False
            End If
        Catch ex As Exception
            LogError(ex)
        End Try

    End Function

#End Region

End Class
