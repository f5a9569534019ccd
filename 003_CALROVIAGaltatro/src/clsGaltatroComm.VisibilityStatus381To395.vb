' Decodes fifteen two-byte status words into 2-bit values and hands each value, with a short text
' tag, to GetVisibilityStatus. Every VisibilityStatus_NNN method takes a higher and a lower byte
' and splits each byte into four 2-bit fields, starting from the least significant pair. It then
' calls GetVisibilityStatus eight times in a fixed order: the higher byte's four fields go with
' the first four tags, and the lower byte's fields go with the last four. The methods keep no
' state between calls and do not depend on each other. Any exception is logged through
' clsErrorHandler and not rethrown.
Imports ECTSerialPort
Imports ErrorHandler
Partial Public Class clsGaltatroComm

    ''' <summary>
    ''' Decodes one status word. HigherByte feeds dCt, dLn, dLi and LPF, and LowerByte feeds LPA,
    ''' CSb, CdL and CSL. In each byte the fields run from the lowest bit pair to the highest. All
    ''' other methods in this file use the same layout and differ only in their tags.
    ''' </summary>
    Private Sub VisibilityStatus_381(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            ' A BitArray built from a single byte holds 8 bits, with index 0 as the least
            ' significant bit, so BA(0) to BA(7) run from bit 0 to bit 7.
            BA = New BitArray(New Byte() {HigherByte})
            ' Convert.ToByte turns True into 1 and False into 0, so each field is its low bit plus
            ' twice its high bit. The result is a value from 0 to 3, the same as (byte >> 2k) And
            ' 3 for pair k. Example: HigherByte &HB4 (binary 1011 0100) gives A=0, B=1, C=3 and
            ' D=2.
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            ' D is built from bits 6 and 7, the most significant pair, so the last tag of each
            ' byte always reports the top two bits.
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            ' The calls run one after another in this order, so each tag is reported before the
            ' next field is passed.
            GetVisibilityStatus(A, "dCt")
            GetVisibilityStatus(B, "dLn")
            GetVisibilityStatus(C, "dLi")
            GetVisibilityStatus(D, "LPF")
            ' BA is rebuilt from LowerByte, so E to H come only from the lower byte's bits, using
            ' the same pairing as A to D.
            BA = New BitArray(New Byte() {LowerByte})
            ' Example: LowerByte &H5A (binary 0101 1010) gives E=2, F=2, G=1 and H=1.
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "LPA")
            GetVisibilityStatus(F, "CSb")
            GetVisibilityStatus(G, "CdL")
            GetVisibilityStatus(H, "CSL")
        Catch ex As Exception
            ' The exception is logged and swallowed, so the caller sees a normal return. Any
            ' GetVisibilityStatus calls made before the failure have already run, and the fields
            ' after it are not reported for this word.
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Same decoding as VisibilityStatus_381, with the tags Cdt, CSt, CCs and FCM for the higher
    ''' byte and LT1, LP1, HT1 and HP1 for the lower byte. Example: HigherByte &amp;HFF sends 3 for
    ''' all four higher tags, and &amp;H00 sends 0 for each.
    ''' </summary>
    Private Sub VisibilityStatus_382(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "Cdt")
            GetVisibilityStatus(B, "CSt")
            GetVisibilityStatus(C, "CCs")
            GetVisibilityStatus(D, "FCM")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            ' These four tags begin a numbered run of LT, LP, HT and HP tags. The run continues
            ' through VisibilityStatus_386, which ends at index 9. Each of the following methods
            ' carries two indices, one per byte, with LT always taken from the lowest bit pair and
            ' HP from bits 6 and 7.
            GetVisibilityStatus(E, "LT1")
            GetVisibilityStatus(F, "LP1")
            GetVisibilityStatus(G, "HT1")
            GetVisibilityStatus(H, "HP1")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Carries index 2 of the LT/LP/HT/HP run in HigherByte and index 3 in LowerByte. Example:
    ''' HigherByte &amp;H27 (binary 0010 0111) sends LT2=3, LP2=1, HT2=2 and HP2=0.
    ''' </summary>
    Private Sub VisibilityStatus_383(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "LT2")
            GetVisibilityStatus(B, "LP2")
            GetVisibilityStatus(C, "HT2")
            GetVisibilityStatus(D, "HP2")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "LT3")
            GetVisibilityStatus(F, "LP3")
            GetVisibilityStatus(G, "HT3")
            GetVisibilityStatus(H, "HP3")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Carries indices 4 and 5 of the run. Example: LowerByte &amp;H80 has only bit 7 set, which is
    ''' the high bit of the top pair, so HP5 receives 2 and LT5, LP5 and HT5 receive 0.
    ''' </summary>
    Private Sub VisibilityStatus_384(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "LT4")
            GetVisibilityStatus(B, "LP4")
            GetVisibilityStatus(C, "HT4")
            GetVisibilityStatus(D, "HP4")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "LT5")
            GetVisibilityStatus(F, "LP5")
            GetVisibilityStatus(G, "HT5")
            GetVisibilityStatus(H, "HP5")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Carries indices 6 and 7 of the run. Example: LowerByte &amp;H40 has only bit 6 set, which is
    ''' the low bit of the top pair, so HP7 receives 1 while the other three lower tags receive 0.
    ''' </summary>
    Private Sub VisibilityStatus_385(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "LT6")
            GetVisibilityStatus(B, "LP6")
            GetVisibilityStatus(C, "HT6")
            GetVisibilityStatus(D, "HP6")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "LT7")
            GetVisibilityStatus(F, "LP7")
            GetVisibilityStatus(G, "HT7")
            GetVisibilityStatus(H, "HP7")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Carries indices 8 and 9, the last two of the LT/LP/HT/HP run. Example: HigherByte &amp;H0C
    ''' sets bits 2 and 3, so LP8 receives 3 and LT8, HT8 and HP8 receive 0.
    ''' </summary>
    Private Sub VisibilityStatus_386(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "LT8")
            GetVisibilityStatus(B, "LP8")
            GetVisibilityStatus(C, "HT8")
            GetVisibilityStatus(D, "HP8")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "LT9")
            GetVisibilityStatus(F, "LP9")
            GetVisibilityStatus(G, "HT9")
            GetVisibilityStatus(H, "HP9")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into FSM, FSP, MCS and FAE from HigherByte, then FAd, FdE, FdS and MSF from
    ''' LowerByte. Example: LowerByte &amp;H30 sets bits 4 and 5, so FdS receives 3 and the other
    ''' lower tags receive 0.
    ''' </summary>
    Private Sub VisibilityStatus_387(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "FSM")
            GetVisibilityStatus(B, "FSP")
            GetVisibilityStatus(C, "MCS")
            GetVisibilityStatus(D, "FAE")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "FAd")
            GetVisibilityStatus(F, "FdE")
            GetVisibilityStatus(G, "FdS")
            GetVisibilityStatus(H, "MSF")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into Fbd, inF, FFS and FCn from HigherByte, then FCF, AU2, Ad2 and SFD from
    ''' LowerByte.
    ''' </summary>
    Private Sub VisibilityStatus_388(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "Fbd")
            GetVisibilityStatus(B, "inF")
            GetVisibilityStatus(C, "FFS")
            GetVisibilityStatus(D, "FCn")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "FCF")
            ' AU2 and Ad2 come here from LowerByte bits 2-3 and 4-5. VisibilityStatus_389 also
            ' passes both tags, from its own LowerByte bits 0-1 and 2-3, so GetVisibilityStatus
            ' receives values under these tags from both methods.
            GetVisibilityStatus(F, "AU2")
            GetVisibilityStatus(G, "Ad2")
            GetVisibilityStatus(H, "SFD")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into HF2, FoL, FoH and FoM from HigherByte, then AU2, Ad2, Ab2 and AH2 from
    ''' LowerByte. Example: LowerByte &amp;H03 sends AU2=3 and 0 for the other three lower tags.
    ''' </summary>
    Private Sub VisibilityStatus_389(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "HF2")
            GetVisibilityStatus(B, "FoL")
            GetVisibilityStatus(C, "FoH")
            GetVisibilityStatus(D, "FoM")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "AU2")
            GetVisibilityStatus(F, "Ad2")
            GetVisibilityStatus(G, "Ab2")
            GetVisibilityStatus(H, "AH2")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into LiS, LiM and LiC from the three lower pairs of HigherByte. Md1 comes
    ''' from HigherByte bits 6-7, and Md2 to Md5 come from the four pairs of LowerByte, so the Md
    ''' series spans both bytes.
    ''' </summary>
    Private Sub VisibilityStatus_390(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "LiS")
            GetVisibilityStatus(B, "LiM")
            GetVisibilityStatus(C, "LiC")
            GetVisibilityStatus(D, "Md1")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "Md2")
            GetVisibilityStatus(F, "Md3")
            GetVisibilityStatus(G, "Md4")
            GetVisibilityStatus(H, "Md5")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Mo1 to Mo4 fill HigherByte. Mo5 takes LowerByte bits 0-1, and AM1, AM2 and Ao1 take the
    ''' remaining lower pairs. The Ao series continues in the next word.
    ''' </summary>
    Private Sub VisibilityStatus_391(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "Mo1")
            GetVisibilityStatus(B, "Mo2")
            GetVisibilityStatus(C, "Mo3")
            GetVisibilityStatus(D, "Mo4")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "Mo5")
            GetVisibilityStatus(F, "AM1")
            GetVisibilityStatus(G, "AM2")
            GetVisibilityStatus(H, "Ao1")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into Ao2 and EA1 to EA3 from HigherByte, then EA4 and EO1 to EO3 from
    ''' LowerByte. The EA series therefore crosses the byte boundary, and EO continues into the next
    ''' word.
    ''' </summary>
    Private Sub VisibilityStatus_392(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            ' Ao2 comes from this word's HigherByte bits 0-1 and follows Ao1, which
            ' VisibilityStatus_391 takes from its LowerByte bits 6-7.
            GetVisibilityStatus(A, "Ao2")
            GetVisibilityStatus(B, "EA1")
            GetVisibilityStatus(C, "EA2")
            GetVisibilityStatus(D, "EA3")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "EA4")
            GetVisibilityStatus(F, "EO1")
            GetVisibilityStatus(G, "EO2")
            GetVisibilityStatus(H, "EO3")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' EO4, EO5 and EOE complete the EO series in HigherByte. dU0 takes HigherByte bits 6-7 and dU1
    ''' to dU4 take LowerByte. The dU series continues through VisibilityStatus_394.
    ''' </summary>
    Private Sub VisibilityStatus_393(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "EO4")
            GetVisibilityStatus(B, "EO5")
            GetVisibilityStatus(C, "EOE")
            GetVisibilityStatus(D, "dU0")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "dU1")
            GetVisibilityStatus(F, "dU2")
            GetVisibilityStatus(G, "dU3")
            GetVisibilityStatus(H, "dU4")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' dU5 to dU8 fill HigherByte and dU9 takes LowerByte bits 0-1, which completes the ten dU
    ''' tags. ULt, Uth and Eot take the remaining lower pairs. Example: LowerByte &amp;H0D (binary
    ''' 0000 1101) sends dU9=1, ULt=3, Uth=0 and Eot=0.
    ''' </summary>
    Private Sub VisibilityStatus_394(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "dU5")
            GetVisibilityStatus(B, "dU6")
            GetVisibilityStatus(C, "dU7")
            GetVisibilityStatus(D, "dU8")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "dU9")
            GetVisibilityStatus(F, "ULt")
            GetVisibilityStatus(G, "Uth")
            GetVisibilityStatus(H, "Eot")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Decodes the word into Eod, EcM, EcS and EcA from HigherByte, then rAL, SEt, Hy and CLS from
    ''' LowerByte. The tag for LowerByte bits 4-5 is Hy, the only tag in this file that is two
    ''' characters long rather than three.
    ''' </summary>
    Private Sub VisibilityStatus_395(ByVal HigherByte As Byte, ByVal LowerByte As Byte)
        Try
            Dim BA As BitArray
            BA = New BitArray(New Byte() {HigherByte})
            Dim A As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim B As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim C As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim D As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(A, "Eod")
            GetVisibilityStatus(B, "EcM")
            GetVisibilityStatus(C, "EcS")
            GetVisibilityStatus(D, "EcA")
            BA = New BitArray(New Byte() {LowerByte})
            Dim E As Byte = Convert.ToByte(BA(0)) + Convert.ToByte(BA(1)) * 2
            Dim F As Byte = Convert.ToByte(BA(2)) + Convert.ToByte(BA(3)) * 2
            Dim G As Byte = Convert.ToByte(BA(4)) + Convert.ToByte(BA(5)) * 2
            Dim H As Byte = Convert.ToByte(BA(6)) + Convert.ToByte(BA(7)) * 2
            GetVisibilityStatus(E, "rAL")
            GetVisibilityStatus(F, "SEt")
            ' Example: LowerByte &H20 sets only bit 5, the high bit of the third pair, so Hy
            ' receives 2 while rAL, SEt and CLS receive 0.
            GetVisibilityStatus(G, "Hy")
            GetVisibilityStatus(H, "CLS")
        Catch ex As Exception
            clsErrorHandler.LogError(ex)
        End Try
    End Sub
End Class
