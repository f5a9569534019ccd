' Unpacks pairs of status bytes into two-bit fields and passes each field to GetVisibilityStatus
' under a short key. Each VisibilityStatus_ method wraps one byte at a time in a single-element
' array and builds a BitArray from it. It then combines each pair of adjacent bits as the low bit
' plus twice the high bit, so every byte yields four values from 0 to 3. In each method HigherByte
' is decoded and reported before LowerByte, and within a byte the calls go from bits 0-1 up to
' bits 6-7, although which local variable holds each value changes from method to method. Any
' exception goes to LogError and ends that method's remaining calls.
Imports System.Collections
Imports System.Convert
Imports ECTSerialPortComm
Imports ErrorHandler.clsErrorHandler
Imports System.Math
Imports FarPoint
Imports FarPoint.Excel
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports DevExpress
Imports DevExpress.XtraEditors.Mask
Imports DevExpress.XtraEditors
Imports FlexCel.Core
Imports FlexCel.Report
Imports FlexCel.XlsAdapter
Imports FlexCel.Pdf

Partial Public Class clsGaltatroComm

#Region "Private methods"

    ''' <summary>
    ''' Reports CUS, Cy, Cn and odC from HigherByte, then rrd, LSC, MPd and dFP from LowerByte. For
    ''' example, HigherByte &amp;HB4 is binary 10110100; reading the pairs from bit 0 gives 0, 1, 3
    ''' and 2, so CUS gets 0, Cy 1, Cn 3 and odC 2.
    ''' </summary>
    Private Sub VisibilityStatus_396(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            ' BitArray takes an array, so the byte goes into a one-element array. This keeps
            ' indexes 0 to 7 tied to this single byte, with index 0 as its least significant bit.
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' Convert.ToByte turns each Boolean bit into 0 or 1, so the even bit is the low digit
            ' and the odd bit the high digit of a value from 0 to 3. With bits 0 and 1 both set,
            ' the result is 1 + 2 = 3, which fits in the Byte.
            CBLS5 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            ' The string key, not the local variable name, decides which field a value is reported
            ' as. These calls follow the bit order of HigherByte, starting with bits 0-1.
            GetVisibilityStatus(CBLS5, "CUS")
            GetVisibilityStatus(CBLS4, "Cy")
            GetVisibilityStatus(CBLS3, "Cn")
            GetVisibilityStatus(CBLS2, "odC")


            ' The array and BitArray are rebuilt from LowerByte here. Without this step the next
            ' four reads would index the high byte's bits again.
            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "rrd")
            GetVisibilityStatus(APO3, "LSC")
            GetVisibilityStatus(APO2, "MPd")
            GetVisibilityStatus(rdF, "dFP")

        Catch ex As Exception
            ' An exception from any step is logged and swallowed. Fields already reported stay
            ' reported, the rest of this pair is skipped, and the method returns normally to its
            ' caller.
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Same unpacking, with keys diP, doP, dPr and tdA from HigherByte and tdF, idF, MdF and dPd
    ''' from LowerByte. For example, LowerByte &amp;H1B is 00011011, which splits from bit 0 into 3,
    ''' 2, 1 and 0, so tdF receives 3 and dPd receives 0.
    ''' </summary>
    Private Sub VisibilityStatus_397(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' The CBLS numbers do not follow bit positions here: CBLS3 takes bits 0-1 and CBLS5
            ' takes bits 6-7. Each value is passed to the key in the same position in the calls
            ' below.
            CBLS3 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS5 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS3, "diP")
            GetVisibilityStatus(CBLS2, "doP")
            GetVisibilityStatus(CBLS4, "dPr")
            GetVisibilityStatus(CBLS5, "tdA")


            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "tdF")
            GetVisibilityStatus(APO3, "idF")
            GetVisibilityStatus(APO2, "MdF")
            GetVisibilityStatus(rdF, "dPd")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Fills dtE, dSd, EdF and dFd from HigherByte, then dAd, Fdt, dPo and Ld1 from LowerByte. A
    ''' byte of &amp;H00 yields four zeros and &amp;HFF yields four 3s, the two bounds every field
    ''' can take.
    ''' </summary>
    Private Sub VisibilityStatus_398(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS4 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS5 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            ' The calls match bit order even though CBLS4 and CBLS5 are computed first. Reordering
            ' the calls would change which key is reported first, but not the value each key
            ' receives.
            GetVisibilityStatus(CBLS4, "dtE")
            GetVisibilityStatus(CBLS5, "dSd")
            GetVisibilityStatus(CBLS3, "EdF")
            GetVisibilityStatus(CBLS2, "dFd")


            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            ' dAd takes LowerByte bits 0-1, and Ld1 takes bits 6-7, starting the Ld keys that
            ' VisibilityStatus_399 continues.
            GetVisibilityStatus(CBLS1, "dAd")
            GetVisibilityStatus(APO3, "Fdt")
            GetVisibilityStatus(APO2, "dPo")
            GetVisibilityStatus(rdF, "Ld1")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Carries the key series Ld2 to Ld5 in HigherByte, then Ld6 and Sd1 to Sd3 in LowerByte. The
    ''' Sd series continues in VisibilityStatus_400.
    ''' </summary>
    Private Sub VisibilityStatus_399(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "Ld2")
            GetVisibilityStatus(CBLS2, "Ld3")
            GetVisibilityStatus(CBLS3, "Ld4")
            GetVisibilityStatus(CBLS4, "Ld5")


            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            ' Bits 0-1 of LowerByte feed Ld6, and bits 2-7 carry the first three Sd keys.
            CBLS5 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS5, "Ld6")
            GetVisibilityStatus(APO3, "Sd1")
            GetVisibilityStatus(APO2, "Sd2")
            GetVisibilityStatus(rdF, "Sd3")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' HigherByte carries Sd4, Sd5, Sd6 and Hd1; LowerByte carries Hd2, FnC, FSt and Fct. For
    ''' example, HigherByte &amp;H4E is 01001110, whose pairs give 2, 3, 0 and 1, so Sd4 gets 2, Sd5
    ''' 3, Sd6 0 and Hd1 1.
    ''' </summary>
    Private Sub VisibilityStatus_400(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO5 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO4 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim Adel As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(APO2, "Sd4")
            GetVisibilityStatus(APO5, "Sd5")
            GetVisibilityStatus(APO4, "Sd6")
            GetVisibilityStatus(Adel, "Hd1")

            ' uByteData and sBin must both be replaced before CBLS1 to CBLS4 are computed. Each
            ' read indexes whichever byte sBin currently holds.
            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "Hd2")
            GetVisibilityStatus(CBLS2, "FnC")
            GetVisibilityStatus(CBLS3, "FSt")
            GetVisibilityStatus(CBLS4, "Fct")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends Fon, FoF, FAP and ALU from HigherByte, then ALL, AHY, ALd and dAO from LowerByte. A
    ''' HigherByte of &amp;H01 sets only bit 0, so Fon gets 1 and the other three high-byte keys get
    ''' 0.
    ''' </summary>
    Private Sub VisibilityStatus_401(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' Locals such as APO2 and Adel reappear across methods and do not name the field. The
            ' string key in each call is what identifies it.
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO5 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO4 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim Adel As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(APO2, "Fon")
            GetVisibilityStatus(APO5, "FoF")
            GetVisibilityStatus(APO4, "FAP")
            GetVisibilityStatus(Adel, "ALU")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "ALL")
            GetVisibilityStatus(CBLS2, "AHY")
            GetVisibilityStatus(CBLS3, "ALd")
            GetVisibilityStatus(CBLS4, "dAO")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes dSA, MdL, Fnd and tLS from HigherByte, then CS1, CS2, US1 and US2 from LowerByte. A
    ''' LowerByte of &amp;H80 sets only bit 7, giving 0 + 2 = 2 for the last pair, so US2 gets 2 and
    ''' the other low-byte keys get 0.
    ''' </summary>
    Private Sub VisibilityStatus_402(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "dSA")
            GetVisibilityStatus(CBLS2, "MdL")
            GetVisibilityStatus(CBLS3, "Fnd")
            GetVisibilityStatus(CBLS4, "tLS")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            ' Here the APO and Adel locals hold the low byte, not the high byte as in
            ' VisibilityStatus_400 and 401. Each still maps one bit pair to one key.
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO5 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO4 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim Adel As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)
            GetVisibilityStatus(APO2, "CS1")
            GetVisibilityStatus(APO5, "CS2")
            GetVisibilityStatus(APO4, "US1")
            GetVisibilityStatus(Adel, "US2")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Delivers US3, CSE, MCC and dMC from HigherByte, then MC2, diC, oCn and PEn from LowerByte.
    ''' US3 follows the US1 and US2 keys that VisibilityStatus_402 sends last.
    ''' </summary>
    Private Sub VisibilityStatus_403(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' Each local in this half shares its key's name, except USD3, which feeds US3.
            Dim USD3 As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim CSE As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim MCC As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim dMC As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(USD3, "US3")
            GetVisibilityStatus(CSE, "CSE")
            GetVisibilityStatus(MCC, "MCC")
            GetVisibilityStatus(dMC, "dMC")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "MC2")
            GetVisibilityStatus(CBLS2, "diC")
            GetVisibilityStatus(CBLS3, "oCn")
            GetVisibilityStatus(CBLS4, "PEn")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reports LUo, HUo, dUA and Uot from HigherByte, then Utn, PiP, PiC and CMd from LowerByte.
    ''' Only the bit pair's position decides the value each key receives.
    ''' </summary>
    Private Sub VisibilityStatus_404(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "LUo")
            GetVisibilityStatus(CBLS2, "HUo")
            GetVisibilityStatus(CBLS3, "dUA")
            GetVisibilityStatus(CBLS4, "Uot")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            ' In this half the local names are offset from the keys. PiP carries bits 0-1 to Utn,
            ' PiC carries bits 2-3 to PiP, and id4 carries bits 4-5 to PiC, so trace fields by key
            ' and bit position, not by local name.
            Dim PiP As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim PiC As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim id4 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim CMd As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(PiP, "Utn")
            GetVisibilityStatus(PiC, "PiP")
            GetVisibilityStatus(id4, "PiC")
            GetVisibilityStatus(CMd, "CMd")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Handles LHS, tFb, iFb and dFb from HigherByte, then 3PE, iMb, CcA and CcT from LowerByte.
    ''' For example, LowerByte &amp;H24 is 00100100, which gives 0, 1, 2 and 0, so iMb gets 1 and
    ''' CcA gets 2.
    ''' </summary>
    Private Sub VisibilityStatus_405(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' iPE holds bits 0-1 but is sent under the key LHS.
            Dim iPE As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim tFb As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim iFb As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim dFb As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(iPE, "LHS")
            GetVisibilityStatus(tFb, "tFb")
            GetVisibilityStatus(iFb, "iFb")
            GetVisibilityStatus(dFb, "dFb")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            ' This half mixes reused and named locals: CBLS1 takes bits 0-1, iMb bits 2-3, CBLS2
            ' bits 4-5 and CBLS3 bits 6-7.
            Dim iMb As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "3PE")
            GetVisibilityStatus(iMb, "iMb")
            GetVisibilityStatus(CBLS2, "CcA")
            GetVisibilityStatus(CBLS3, "CcT")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends iSt, SSH, LSH and HSH from HigherByte, then LSP, HSd, LSd and MoP from LowerByte. For
    ''' example, HigherByte &amp;HC3 is 11000011, which gives 3, 0, 0 and 3, so iSt and HSH get 3
    ''' while SSH and LSH get 0.
    ''' </summary>
    Private Sub VisibilityStatus_406(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "iSt")
            GetVisibilityStatus(CBLS2, "SSH")
            GetVisibilityStatus(CBLS3, "LSH")
            GetVisibilityStatus(CBLS4, "HSH")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            Dim LSP As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim HSd As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim LSd As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim MoP As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(LSP, "LSP")
            GetVisibilityStatus(HSd, "HSd")
            GetVisibilityStatus(LSd, "LSd")
            GetVisibilityStatus(MoP, "MoP")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Decodes LoP, dMP, dLP and ASt from HigherByte, then HSt, LSt, ESt and rSt from LowerByte. A
    ''' LowerByte of &amp;HFF would send 3 to all four of those St keys.
    ''' </summary>
    Private Sub VisibilityStatus_407(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            ' All four high-byte values are computed before the first call. If that first
            ' GetVisibilityStatus call throws, none of the eight keys are reported.
            CBLS5 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS5, "LoP")
            GetVisibilityStatus(CBLS2, "dMP")
            GetVisibilityStatus(CBLS3, "dLP")
            GetVisibilityStatus(CBLS4, "ASt")


            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "HSt")
            GetVisibilityStatus(APO3, "LSt")
            GetVisibilityStatus(APO2, "ESt")
            GetVisibilityStatus(rdF, "rSt")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Covers Sr, ErM, MSt and EPb from HigherByte, then inE, dEr, dbd and LPr from LowerByte. For
    ''' example, HigherByte &amp;H30 is 00110000 and sets only bits 4 and 5, so MSt gets 3 and the
    ''' other three high-byte keys get 0.
    ''' </summary>
    Private Sub VisibilityStatus_408(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS4 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS5 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS4, "Sr")
            GetVisibilityStatus(CBLS5, "ErM")
            GetVisibilityStatus(CBLS3, "MSt")
            GetVisibilityStatus(CBLS2, "EPb")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim APO3 As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim APO2 As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim rdF As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "inE")
            GetVisibilityStatus(APO3, "dEr")
            GetVisibilityStatus(APO2, "dbd")
            GetVisibilityStatus(rdF, "LPr")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Reports HPr, FiP, iEU and Fit from HigherByte, then tPE, PEP, tSS and Min from LowerByte. As
    ''' elsewhere, each key receives a value from 0 to 3.
    ''' </summary>
    Private Sub VisibilityStatus_409(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS5 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS4 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS5, "HPr")
            GetVisibilityStatus(CBLS2, "FiP")
            GetVisibilityStatus(CBLS3, "iEU")
            GetVisibilityStatus(CBLS4, "Fit")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            ' The locals in this half match their keys one to one, from bits 0-1 for tPE through
            ' bits 6-7 for Min.
            Dim tPE As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim PEP As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim tSS As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim Min As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(tPE, "tPE")
            GetVisibilityStatus(PEP, "PEP")
            GetVisibilityStatus(tSS, "tSS")
            GetVisibilityStatus(Min, "Min")

        Catch ex As Exception
            LogError(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Sends Hr, MdY, Mon and YEr from HigherByte, then ESC, ESF, i1F and i1P from LowerByte. For
    ''' example, HigherByte &amp;H0C is 00001100, which makes only bits 2-3 nonzero, so MdY gets 3
    ''' and the rest get 0.
    ''' </summary>
    Private Sub VisibilityStatus_410(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Dim uByteData() As Byte
        Dim sBin As BitArray
        Dim CBLS1, CBLS2, CBLS3, CBLS4, CBLS5 As Byte
        Try
            uByteData = New Byte(0) {}
            uByteData(0) = HigherByte
            sBin = New BitArray(uByteData)
            CBLS1 = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            ' CBLS4 holds bits 2-3 and CBLS2 holds bits 6-7, the reverse of their numbering. The
            ' calls follow bit order regardless.
            CBLS4 = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            CBLS3 = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            CBLS2 = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(CBLS1, "Hr")
            GetVisibilityStatus(CBLS4, "MdY")
            GetVisibilityStatus(CBLS3, "Mon")
            GetVisibilityStatus(CBLS2, "YEr")

            uByteData = New Byte(0) {}
            uByteData(0) = LowerByte
            sBin = New BitArray(uByteData)
            Dim ESC As Byte = Convert.ToByte(sBin.Item(0)) + (Convert.ToByte(sBin.Item(1)) * 2)
            Dim ESF As Byte = Convert.ToByte(sBin.Item(2)) + (Convert.ToByte(sBin.Item(3)) * 2)
            Dim i1F As Byte = Convert.ToByte(sBin.Item(4)) + (Convert.ToByte(sBin.Item(5)) * 2)
            Dim i1P As Byte = Convert.ToByte(sBin.Item(6)) + (Convert.ToByte(sBin.Item(7)) * 2)

            GetVisibilityStatus(ESC, "ESC")
            GetVisibilityStatus(ESF, "ESF")
            GetVisibilityStatus(i1F, "i1F")
            GetVisibilityStatus(i1P, "i1P")

        Catch ex As Exception
            ' Logging is the only error handling in this method. The method returns normally, and
            ' nothing tells the caller that some of the eight keys may not have been sent.
            LogError(ex)
        End Try
    End Sub

#End Region

End Class
