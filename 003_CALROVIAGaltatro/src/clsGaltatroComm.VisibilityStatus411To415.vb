' Decodes device status words into visibility settings for individual parameters, and turns
' two-byte values into signed integers. Each VisibilityStatus routine takes a high and a low byte
' and slices each byte into four two-bit fields, starting at the least significant bit. It passes
' every field, together with a fixed parameter code, to GetVisibilityStatus. That helper writes a
' status text onto the matching entry of the shared list lstGaltatroParameters held by
' mdlGaltatroCommon.objCoreGaltatroDevice, so the list must already hold its parameters before any
' status pair is decoded. The two remaining functions each convert a 16-bit pattern into a signed
' number in their own way.
Imports System.Collections
Imports ECTSerialPortComm
Imports System.Drawing
Imports System.Collections.Generic
Imports System.Linq
Imports FarPoint.Win.Spread



Partial Public Class clsGaltatroComm

#Region "VisibilityStatus "

#Region "GViewVisibilityStatus"

    ''' <summary>
    ''' The high byte is handled before the low byte, and field k of a byte is bits 2k and 2k+1, so
    ''' every field value is 0 to 3. The code string passed selects which parameter is updated, not
    ''' the local variable name. Any exception, including one raised inside GetVisibilityStatus, is
    ''' logged, and the fields after it are not applied.
    ''' </summary>
    Private Sub VisibilityStatus_411(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim HigherByteBits As New BitArray(New Byte() {HigherByte})
            Dim SR1 As Byte
            Dim i1p As Byte
            Dim i2p As Byte
            Dim d2d As Byte
            ' BitArray index 0 is the least significant bit. Example: HigherByte &HB4 has bits 2,
            ' 4, 5 and 7 set, so the four fields come out as 0, 1, 3 and 2.
            SR1 = Convert.ToByte(HigherByteBits(0)) + Convert.ToByte(HigherByteBits(1)) * 2
            i1p = Convert.ToByte(HigherByteBits(2)) + Convert.ToByte(HigherByteBits(3)) * 2
            i2p = Convert.ToByte(HigherByteBits(4)) + Convert.ToByte(HigherByteBits(5)) * 2
            d2d = Convert.ToByte(HigherByteBits(6)) + Convert.ToByte(HigherByteBits(7)) * 2

            GetVisibilityStatus(SR1, "d1d")
            GetVisibilityStatus(i1p, "i2F")
            GetVisibilityStatus(i2p, "i2P")
            GetVisibilityStatus(d2d, "d2d")

            Dim LowerByteBits As New BitArray(New Byte() {LowerByte})
            Dim i3p As Byte
            Dim i4p As Byte
            Dim d3d As Byte
            Dim ADF As Byte

            i3p = Convert.ToByte(LowerByteBits(0)) + Convert.ToByte(LowerByteBits(1)) * 2
            i4p = Convert.ToByte(LowerByteBits(2)) + Convert.ToByte(LowerByteBits(3)) * 2
            d3d = Convert.ToByte(LowerByteBits(4)) + Convert.ToByte(LowerByteBits(5)) * 2
            ADF = Convert.ToByte(LowerByteBits(6)) + Convert.ToByte(LowerByteBits(7)) * 2

            GetVisibilityStatus(i3p, "i3F")
            GetVisibilityStatus(i4p, "i3P")
            GetVisibilityStatus(d3d, "d3d")
            GetVisibilityStatus(ADF, "ALC")

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Uses the same layout as VisibilityStatus_411: four two-bit fields per byte, lowest bits
    ''' first, each sent to its own fixed code.
    ''' </summary>
    Private Sub VisibilityStatus_412(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try

            Dim HigherByteBits As New BitArray(New Byte() {HigherByte})
            Dim tbA As Byte
            Dim bEn As Byte
            Dim DiO As Byte
            Dim AiO As Byte
            tbA = Convert.ToByte(HigherByteBits(0)) + Convert.ToByte(HigherByteBits(1)) * 2
            bEn = Convert.ToByte(HigherByteBits(2)) + Convert.ToByte(HigherByteBits(3)) * 2
            DiO = Convert.ToByte(HigherByteBits(4)) + Convert.ToByte(HigherByteBits(5)) * 2
            AiO = Convert.ToByte(HigherByteBits(6)) + Convert.ToByte(HigherByteBits(7)) * 2

            GetVisibilityStatus(tbA, "tbA")
            GetVisibilityStatus(bEn, "bEn")
            GetVisibilityStatus(DiO, "oA1")
            GetVisibilityStatus(AiO, "oA2")


            Dim LowerByteBits As New BitArray(New Byte() {LowerByte})
            Dim AOA As Byte
            Dim AOM As Byte
            Dim buA As Byte
            Dim buE As Byte

            AOA = Convert.ToByte(LowerByteBits(0)) + Convert.ToByte(LowerByteBits(1)) * 2
            AOM = Convert.ToByte(LowerByteBits(2)) + Convert.ToByte(LowerByteBits(3)) * 2
            buA = Convert.ToByte(LowerByteBits(4)) + Convert.ToByte(LowerByteBits(5)) * 2
            buE = Convert.ToByte(LowerByteBits(6)) + Convert.ToByte(LowerByteBits(7)) * 2

            GetVisibilityStatus(AOA, "oA3")
            GetVisibilityStatus(AOM, "oA4")
            GetVisibilityStatus(buA, "oA5")
            GetVisibilityStatus(buE, "oA6")



        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Uses the same two-bit slicing as the routines above; only the eight target codes differ.
    ''' </summary>
    Private Sub VisibilityStatus_413(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim HigherByteBits As New BitArray(New Byte() {HigherByte})
            Dim SM2 As Byte
            Dim SM3 As Byte
            Dim oA9i1P As Byte
            Dim oA10i2P As Byte

            SM2 = Convert.ToByte(HigherByteBits(0)) + Convert.ToByte(HigherByteBits(1)) * 2
            SM3 = Convert.ToByte(HigherByteBits(2)) + Convert.ToByte(HigherByteBits(3)) * 2
            oA9i1P = Convert.ToByte(HigherByteBits(4)) + Convert.ToByte(HigherByteBits(5)) * 2
            oA10i2P = Convert.ToByte(HigherByteBits(6)) + Convert.ToByte(HigherByteBits(7)) * 2

            GetVisibilityStatus(SM2, "oA7")
            GetVisibilityStatus(SM3, "oA8")
            GetVisibilityStatus(oA9i1P, "o1P")
            GetVisibilityStatus(oA10i2P, "o2P")

            Dim LowerByteBits As New BitArray(New Byte() {LowerByte})
            Dim Adr As Byte
            Dim rSC As Byte
            Dim MtO As Byte
            Dim FMt As Byte

            Adr = Convert.ToByte(LowerByteBits(0)) + Convert.ToByte(LowerByteBits(1)) * 2
            rSC = Convert.ToByte(LowerByteBits(2)) + Convert.ToByte(LowerByteBits(3)) * 2
            MtO = Convert.ToByte(LowerByteBits(4)) + Convert.ToByte(LowerByteBits(5)) * 2
            FMt = Convert.ToByte(LowerByteBits(6)) + Convert.ToByte(LowerByteBits(7)) * 2

            GetVisibilityStatus(Adr, "Adr")
            GetVisibilityStatus(rSC, "rSC")
            GetVisibilityStatus(MtO, "MtO")
            GetVisibilityStatus(FMt, "FMt")

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Uses the same two-bit slicing; the high byte feeds Pnt and dP1 to dP3, and the low byte
    ''' feeds dP4 to dP7.
    ''' </summary>
    Private Sub VisibilityStatus_414(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim HigherByteBits As New BitArray(New Byte() {HigherByte})
            Dim Pnt As Byte
            Dim dP1 As Byte
            Dim dP2 As Byte
            Dim dP3 As Byte

            Pnt = Convert.ToByte(HigherByteBits(0)) + Convert.ToByte(HigherByteBits(1)) * 2
            dP1 = Convert.ToByte(HigherByteBits(2)) + Convert.ToByte(HigherByteBits(3)) * 2
            dP2 = Convert.ToByte(HigherByteBits(4)) + Convert.ToByte(HigherByteBits(5)) * 2
            dP3 = Convert.ToByte(HigherByteBits(6)) + Convert.ToByte(HigherByteBits(7)) * 2

            GetVisibilityStatus(Pnt, "Pnt")
            GetVisibilityStatus(dP1, "dP1")
            GetVisibilityStatus(dP2, "dP2")
            GetVisibilityStatus(dP3, "dP3")

            Dim LowerByteBits As New BitArray(New Byte() {LowerByte})
            Dim dP4 As Byte
            Dim dP5 As Byte
            Dim dP6 As Byte
            Dim dP7 As Byte

            dP4 = Convert.ToByte(LowerByteBits(0)) + Convert.ToByte(LowerByteBits(1)) * 2
            dP5 = Convert.ToByte(LowerByteBits(2)) + Convert.ToByte(LowerByteBits(3)) * 2
            dP6 = Convert.ToByte(LowerByteBits(4)) + Convert.ToByte(LowerByteBits(5)) * 2
            dP7 = Convert.ToByte(LowerByteBits(6)) + Convert.ToByte(LowerByteBits(7)) * 2

            GetVisibilityStatus(dP4, "dP4")
            GetVisibilityStatus(dP5, "dP5")
            GetVisibilityStatus(dP6, "dP6")
            GetVisibilityStatus(dP7, "dP7")
        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Reads four fields from the high byte but only two from the low byte, so bits 4 to 7 of
    ''' LowerByte have no effect on any status.
    ''' </summary>
    Private Sub VisibilityStatus_415(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim HigherByteBits As New BitArray(New Byte() {HigherByte})
            Dim Ouy As Byte
            Dim fMn As Byte
            Dim fyR As Byte
            Dim rEL As Byte

            Ouy = Convert.ToByte(HigherByteBits(0)) + Convert.ToByte(HigherByteBits(1)) * 2
            fMn = Convert.ToByte(HigherByteBits(2)) + Convert.ToByte(HigherByteBits(3)) * 2
            fyR = Convert.ToByte(HigherByteBits(4)) + Convert.ToByte(HigherByteBits(5)) * 2
            rEL = Convert.ToByte(HigherByteBits(6)) + Convert.ToByte(HigherByteBits(7)) * 2

            GetVisibilityStatus(Ouy, "FdY")
            GetVisibilityStatus(fMn, "FMn")
            GetVisibilityStatus(fyR, "FYr")
            GetVisibilityStatus(rEL, "rEL")


            Dim LowerByteBits As New BitArray(New Byte() {LowerByte})
            Dim Ptb As Byte
            Dim PAS As Byte


            Ptb = Convert.ToByte(LowerByteBits(0)) + Convert.ToByte(LowerByteBits(1)) * 2
            PAS = Convert.ToByte(LowerByteBits(2)) + Convert.ToByte(LowerByteBits(3)) * 2


            GetVisibilityStatus(Ptb, "Ptb")
            GetVisibilityStatus(PAS, "PAS")

        Catch ex As Exception
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try
    End Sub


    ''' <summary>
    ''' Maps a two-bit value onto the VisibilityStatus text of the parameter whose Code equals code:
    ''' 0 and 2 give NV, 1 gives PR2 and 3 gives PR1. If no entry, or more than one entry, has that
    ''' code, nothing is changed, so unknown codes are ignored silently. A value above 3 also leaves
    ''' the entry as it was.
    ''' </summary>
    Private Sub GetVisibilityStatus(ByVal VisibilityData As Byte, ByVal code As String)
        ' The query is deferred, so each use of it enumerates the shared list again.
        Dim GaltatroParameterViewIsVisible As IEnumerable(Of clsGaltatroParameters) = From VisibilityStatus In mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters Where VisibilityStatus.Code = code
        ' Requiring exactly one match guarantees that the Single calls below find their element
        ' and do not throw.
        If GaltatroParameterViewIsVisible.Count = 1 Then
            If VisibilityData = 0 Then mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Code = code).VisibilityStatus = "NV"
            If VisibilityData = 1 Then mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Code = code).VisibilityStatus = "PR2"
            If VisibilityData = 2 Then mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Code = code).VisibilityStatus = "NV"
            If VisibilityData = 3 Then mdlGaltatroCommon.objCoreGaltatroDevice.lstGaltatroParameters.Single(Function(x) x.Code = code).VisibilityStatus = "PR1"
        End If

    End Sub
#End Region
#End Region

    ''' <summary>
    ''' Treats Value as an unsigned 16-bit pattern. Values from 32768 to 65535 become Value - 65536,
    ''' so 65535 gives -1 and 32768 gives -32768. Values from 0 to 32767, negative values and
    ''' anything above 65535 are returned unchanged.
    ''' </summary>
    Private Function TwosComplimentOfTheNumber_SizeTwoBytes(ByVal Value As Integer) As Integer
        Try

            If Value > 32767 And Value <= 65535 Then
                Return Value - 65536
            Else
                Return Value
            End If

        Catch ex As Exception
            ' If an exception were logged here, the function would end without a Return and yield
            ' 0, the Integer default.
            ErrorHandler.clsErrorHandler.LogError(ex)
        End Try

    End Function

    ''' <summary>
    ''' Joins HiByte and LoByte into one signed 16-bit value, returned as Int32, in the range -32768
    ''' to 32767.
    ''' </summary>
    Private Function BytesToInt(ByVal HiByte As Byte, ByVal LoByte As Byte) As Int32
        ' if HiByte is in the range 128 to 255, then we have to do 2's complement
        ' the 2's complement algorithm is, BITWISE NOT(the value) and that value + 1
        If HiByte > 127 Then
            ' Not applied to a Byte stays a Byte, so the complemented high byte is at most 127 and
            ' the recursion goes only one level deep. Example: &HFF and &HFE complement to &H00
            ' and &H01, which give 1, and 0 - 1 - 1 = -2.
            Return (0 - BytesToInt(CByte(Not HiByte), CByte(Not LoByte))) - 1
        End If
        ' Multiplying by 256 shifts HiByte up and leaves the low eight bits zero, so Or adds
        ' LoByte without carries; for example, &H12 and &H34 give 4608 Or 52 = 4660.
        Return (256 * HiByte) Or LoByte
    End Function

End Class
