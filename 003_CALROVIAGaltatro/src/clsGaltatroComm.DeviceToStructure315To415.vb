' Takes a device response buffer and splits it into two-byte pairs, starting at index 3, and hands
' each pair to the FillByte_ or VisibilityStatus_ routine whose number matches its slot; bytes
' before index 3 are never read here. Every function walks its pairs in ascending order: bytes 3
' and 4 go to the first number of the group, 5 and 6 to the next, and so on. A function returns
' True only when every call in its Try block returned normally. Any exception, including an index
' past the end of a short buffer, is logged and reported as False, and the calls made before it
' are not undone.
Option Explicit On
Option Strict On

Imports System.IO.Ports

Imports ErrorHandler
Imports ECTSerial


Partial Public Class clsGaltatroComm

#Region " Functions "

#Region "Single unit Freezer functions "


#Region "Device to Structure MA300i"

    ''' <summary>
    ''' Maps five pairs to 315 through 319, so OutData needs at least 13 elements (indices 0 to 12);
    ''' for example, OutData(11) and OutData(12) feed 319.
    ''' </summary>
    Private Function DeviceToStructure_315to319(ByVal OutData() As Byte) As Boolean

        ' A Boolean local starts as False in VB, so any path that skips the assignment inside Try
        ' returns False.
        Dim blnOK As Boolean
        Try
            ' The array elements are read before each call is made. With a 10-element buffer, the
            ' calls for 315 to 317 run, then reading OutData(10) for 318 throws, so 315 to 317
            ' keep whatever they did while the function returns False.
            FillByte_315(OutData(3), OutData(4))
            FillByte_316(OutData(5), OutData(6))
            FillByte_317(OutData(7), OutData(8))
            FillByte_318(OutData(9), OutData(10))
            FillByte_319(OutData(11), OutData(12))
            ' Set only after the last call so that True means all five pairs were handed over.
            blnOK = True


        Catch ex As Exception
            ' The exception is logged and not rethrown, so the caller learns only that the result
            ' is False, not which pair failed.
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same layout for 320 through 324: pairs starting at indices 3, 5, 7, 9 and 11, needing at
    ''' least 13 elements.
    ''' </summary>
    Private Function DeviceToStructure_320to324(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_320(OutData(3), OutData(4))
            FillByte_321(OutData(5), OutData(6))
            FillByte_322(OutData(7), OutData(8))
            FillByte_323(OutData(9), OutData(10))
            FillByte_324(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 325 through 329.
    ''' </summary>
    Private Function DeviceToStructure_325to329(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_325(OutData(3), OutData(4))
            FillByte_326(OutData(5), OutData(6))
            FillByte_327(OutData(7), OutData(8))
            FillByte_328(OutData(9), OutData(10))
            FillByte_329(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 330 through 334.
    ''' </summary>
    Private Function DeviceToStructure_330to334(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_330(OutData(3), OutData(4))
            FillByte_331(OutData(5), OutData(6))
            FillByte_332(OutData(7), OutData(8))
            FillByte_333(OutData(9), OutData(10))
            FillByte_334(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 335 through 339.
    ''' </summary>
    Private Function DeviceToStructure_335to339(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_335(OutData(3), OutData(4))
            FillByte_336(OutData(5), OutData(6))
            FillByte_337(OutData(7), OutData(8))
            FillByte_338(OutData(9), OutData(10))
            FillByte_339(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try
        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 340 through 344.
    ''' </summary>
    Private Function DeviceToStructure_340to344(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_340(OutData(3), OutData(4))
            FillByte_341(OutData(5), OutData(6))
            FillByte_342(OutData(7), OutData(8))
            FillByte_343(OutData(9), OutData(10))
            FillByte_344(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try
        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 345 through 349.
    ''' </summary>
    Private Function DeviceToStructure_345to349(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_345(OutData(3), OutData(4))
            FillByte_346(OutData(5), OutData(6))
            FillByte_347(OutData(7), OutData(8))
            FillByte_348(OutData(9), OutData(10))
            FillByte_349(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try
        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair layout for 350 through 354.
    ''' </summary>
    Private Function DeviceToStructure_350to354(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_350(OutData(3), OutData(4))
            FillByte_351(OutData(5), OutData(6))
            FillByte_352(OutData(7), OutData(8))
            FillByte_353(OutData(9), OutData(10))
            FillByte_354(OutData(11), OutData(12))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try
        Return blnOK
    End Function

    ''' <summary>
    ''' This group has only three pairs, 355 through 357, so a 9-element buffer (indices 0 to 8) is
    ''' enough. Any bytes from index 9 onward are ignored.
    ''' </summary>
    Private Function DeviceToStructure_355to357(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_355(OutData(3), OutData(4))
            FillByte_356(OutData(5), OutData(6))
            FillByte_357(OutData(7), OutData(8))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try
        Return blnOK
    End Function

#End Region


#Region "Device to Structure_AnalogInput_P1P"

    ''' <summary>
    ''' A single pair, OutData(3) and OutData(4), goes to FillByte_204, so five elements suffice and
    ''' anything after index 4 is not read.
    ''' </summary>
    Private Function DeviceToStructure_AnalogInput_P1P(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_204(OutData(3), OutData(4))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

#End Region

#Region "Device to Structure_AnalogInput_P7t"

    ''' <summary>
    ''' Same single-pair shape as the P1P reader, but the pair goes to FillByte_210.
    ''' </summary>
    Private Function DeviceToStructure_AnalogInput_P7t(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_210(OutData(3), OutData(4))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

#End Region

#Region "Device to Structure_AnalogOutputs"

    ''' <summary>
    ''' Four pairs go to 2304 through 2307, so the buffer needs at least 11 elements (indices 0 to
    ''' 10). For example, OutData(9) and OutData(10) feed 2307.
    ''' </summary>
    Private Function DeviceToStructure_AnalogOutputs1(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_2304(OutData(3), OutData(4))
            FillByte_2305(OutData(5), OutData(6))
            FillByte_2306(OutData(7), OutData(8))
            FillByte_2307(OutData(9), OutData(10))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Reads one pair for 2309. 2308 is not handled by either of the analog output readers.
    ''' </summary>
    Private Function DeviceToStructure_AnalogOutputs2(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_2309(OutData(3), OutData(4))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

#End Region


#Region "Device to Structure_Digital Outputs"
    ''' <summary>
    ''' One pair at indices 3 and 4 goes to FillByte_2048, so at least five elements are required.
    ''' </summary>
    Private Function DeviceToStructure_DigitalOutputs(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            FillByte_2048(OutData(3), OutData(4))
            blnOK = True

        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function
#End Region

#Region "Device to Structure MA327"

    ''' <summary>
    ''' Unlike the readers above, this group passes its pairs to VisibilityStatus_ routines, with
    ''' the same offsets: 370 gets indices 3 and 4, and 374 gets 11 and 12.
    ''' </summary>
    Private Function DeviceToStructure_370to374(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_370(OutData(3), OutData(4))
            VisibilityStatus_371(OutData(5), OutData(6))
            VisibilityStatus_372(OutData(7), OutData(8))
            VisibilityStatus_373(OutData(9), OutData(10))
            VisibilityStatus_374(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 375 through 379, needing 13 elements.
    ''' </summary>
    Private Function DeviceToStructure_375to379(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_375(OutData(3), OutData(4))
            VisibilityStatus_376(OutData(5), OutData(6))
            VisibilityStatus_377(OutData(7), OutData(8))
            VisibilityStatus_378(OutData(9), OutData(10))
            VisibilityStatus_379(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 380 through 384.
    ''' </summary>
    Private Function DeviceToStructure_380to384(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_380(OutData(3), OutData(4))
            VisibilityStatus_381(OutData(5), OutData(6))
            VisibilityStatus_382(OutData(7), OutData(8))
            VisibilityStatus_383(OutData(9), OutData(10))
            VisibilityStatus_384(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 385 through 389.
    ''' </summary>
    Private Function DeviceToStructure_385to389(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_385(OutData(3), OutData(4))
            VisibilityStatus_386(OutData(5), OutData(6))
            VisibilityStatus_387(OutData(7), OutData(8))
            VisibilityStatus_388(OutData(9), OutData(10))
            VisibilityStatus_389(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 390 through 394.
    ''' </summary>
    Private Function DeviceToStructure_390to394(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_390(OutData(3), OutData(4))
            VisibilityStatus_391(OutData(5), OutData(6))
            VisibilityStatus_392(OutData(7), OutData(8))
            VisibilityStatus_393(OutData(9), OutData(10))
            VisibilityStatus_394(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 395 through 399.
    ''' </summary>
    Private Function DeviceToStructure_395to399(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_395(OutData(3), OutData(4))
            VisibilityStatus_396(OutData(5), OutData(6))
            VisibilityStatus_397(OutData(7), OutData(8))
            VisibilityStatus_398(OutData(9), OutData(10))
            VisibilityStatus_399(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 400 through 404.
    ''' </summary>
    Private Function DeviceToStructure_400to404(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_400(OutData(3), OutData(4))
            VisibilityStatus_401(OutData(5), OutData(6))
            VisibilityStatus_402(OutData(7), OutData(8))
            VisibilityStatus_403(OutData(9), OutData(10))
            VisibilityStatus_404(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 405 through 409.
    ''' </summary>
    Private Function DeviceToStructure_405to409(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_405(OutData(3), OutData(4))
            VisibilityStatus_406(OutData(5), OutData(6))
            VisibilityStatus_407(OutData(7), OutData(8))
            VisibilityStatus_408(OutData(9), OutData(10))
            VisibilityStatus_409(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Same five-pair VisibilityStatus_ layout for 410 through 414.
    ''' </summary>
    Private Function DeviceToStructure_410to414(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            VisibilityStatus_410(OutData(3), OutData(4))
            VisibilityStatus_411(OutData(5), OutData(6))
            VisibilityStatus_412(OutData(7), OutData(8))
            VisibilityStatus_413(OutData(9), OutData(10))
            VisibilityStatus_414(OutData(11), OutData(12))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

    ''' <summary>
    ''' Only one pair, OutData(3) and OutData(4), goes to VisibilityStatus_415, so a five-element
    ''' buffer is enough.
    ''' </summary>
    Private Function DeviceToStructure_415(ByVal OutData() As Byte) As Boolean

        Dim blnOK As Boolean
        Try
            ' If OutData holds fewer than five elements, the read throws before
            ' VisibilityStatus_415 runs, and the function logs the error and returns False.
            VisibilityStatus_415(OutData(3), OutData(4))
            blnOK = True


        Catch ex As Exception
            ClsErrorHandler.LogError(ex)
        End Try

        Return blnOK
    End Function

#End Region


#End Region

#End Region

End Class
