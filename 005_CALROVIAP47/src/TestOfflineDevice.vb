''' <summary>
''' Each method returns one complete reply frame exactly as it would arrive on the wire, from the
''' address byte through the two trailing check bytes. Nothing is computed at run time, so the byte
''' count and the check bytes in every frame must be kept consistent by hand whenever a byte is
''' edited.
''' </summary>
Public Class TestOfflineDevice
    ''' <summary>
    ''' Builds a fresh 41-byte frame on every call, so a caller may overwrite or trim the returned
    ''' array without changing what later calls return.
    ''' </summary>
    Public Shared Function StatusOutData() As Array
        ' In Visual Basic the number in Dim gives the upper bound, not the length, so 40 here
        ' makes 41 bytes. The bound must always be the frame length minus one.
        Dim abStatusOutData(40) As Byte
        ' This frame and the other four function 101 frames come from address 5. The function 3
        ' and 4 replies further down come from address 1.
        abStatusOutData(0) = 5
        ' Byte 1 is the function code. The value 101 lies in the range Modbus leaves for
        ' user-defined function codes (65 to 72 and 100 to 110), so the standard does not fix the
        ' layout of the bytes after the count; only the device and its reader do.
        abStatusOutData(1) = 101
        ' The count byte covers bytes 3 through 38, which is 36 bytes. The frame length is that
        ' count plus 5: three leading bytes and two check bytes, 36 + 5 = 41. Adding or removing a
        ' byte means changing both this value and the Dim bound.
        abStatusOutData(2) = 36
        ' Bytes 3 and 4 are the same in all five function 101 frames.
        abStatusOutData(3) = 6
        ' Bytes 3, 4 and 5 sit inside the counted region, so they are part of the 36 counted bytes
        ' and not extra header bytes. Moving them out of the count would change the total length.
        abStatusOutData(4) = 1
        ' Byte 5 is the only leading byte whose value differs between the function 101 frames: 44
        ' here, 47, 51, 46 and 45 in the others. It is what sets this frame apart from its
        ' siblings.
        abStatusOutData(5) = 44
        ' Every element of a new Byte array starts at zero, so the lines that assign 0 do not
        ' change the result. They only list every index so the whole layout can be read. Deleting
        ' such a line changes nothing, but deleting a non-zero line leaves a zero in its place and
        ' breaks the check bytes.
        abStatusOutData(6) = 0
        abStatusOutData(7) = 0
        ' Indices 8 and 9 hold 3 and 7. They are the only non-zero body bytes before the first 255
        ' pair.
        abStatusOutData(8) = 3
        abStatusOutData(9) = 7
        ' Indices 10 to 12 are three zeros between the 7 at index 9 and the 255 at index 13.
        abStatusOutData(10) = 0
        abStatusOutData(11) = 0
        abStatusOutData(12) = 0
        ' Indices 13 and 14 are both 255, and the same pair appears again at 28 and 29. A reader
        ' that treats either pair as one 16-bit value gets 255 × 256 + 255 = 65535 whichever byte
        ' order it uses, so only these two pairs are immune to an order mix-up.
        abStatusOutData(13) = 255
        abStatusOutData(14) = 255
        ' Indices 15 to 20 are six zeros before the rising run that starts at index 21.
        abStatusOutData(15) = 0
        abStatusOutData(16) = 0
        abStatusOutData(17) = 0
        abStatusOutData(18) = 0
        abStatusOutData(19) = 0
        abStatusOutData(20) = 0
        ' Indices 21 to 27 hold seven values that rise by one each step, from 20 to 26. Changing
        ' any one of them breaks that run and also the check bytes at 39 and 40.
        abStatusOutData(21) = 20
        abStatusOutData(22) = 21
        abStatusOutData(23) = 22
        abStatusOutData(24) = 23
        abStatusOutData(25) = 24
        abStatusOutData(26) = 25
        abStatusOutData(27) = 26
        ' The second 255 pair at 28 and 29 follows straight after the rising run, with no zero
        ' between.
        abStatusOutData(28) = 255
        abStatusOutData(29) = 255
        ' From index 30 through index 38 every byte is zero, nine bytes. They close the counted
        ' region, because 3 + 36 - 1 = 38 is the last counted index.
        abStatusOutData(30) = 0
        abStatusOutData(31) = 0
        abStatusOutData(32) = 0
        abStatusOutData(33) = 0
        abStatusOutData(34) = 0
        abStatusOutData(35) = 0
        abStatusOutData(36) = 0
        abStatusOutData(37) = 0
        abStatusOutData(38) = 0
        ' The last two bytes sit where Modbus RTU carries its CRC-16 over every earlier byte, low
        ' byte first. If any byte from 0 to 38 is changed without recomputing these two, a reader
        ' that checks the CRC will reject the frame.
        abStatusOutData(39) = 60
        ' Index 40 is the last element the bound of 40 allows. Writing index 41 would not fail at
        ' compile time; it throws IndexOutOfRangeException when the method runs.
        abStatusOutData(40) = 155
        ' The Byte array is returned as System.Array, so callers receive an untyped array. Reading
        ' bytes from it needs a cast back to Byte() or calls to GetValue, and its Length reports
        ' 41.
        Return abStatusOutData
    End Function

    ''' <summary>
    ''' Builds a fresh 105-byte function 101 frame on every call.
    ''' </summary>
    Public Shared Function ConfigOutData() As Array
        ' The upper bound of 104 gives 105 bytes, which is the count byte of 100 plus 5.
        Dim abConfigOutData(104) As Byte
        ' Index 0 is 5 here, as in StatusOutData. If the simulated address ever changes, it must
        ' change in all five function 101 frames and in DeviceIDBasicOutData, which also uses 5,
        ' and the check bytes of each edited frame must be recomputed.
        abConfigOutData(0) = 5
        abConfigOutData(1) = 101
        ' The 100 counted bytes run from index 3 to index 102. Indices 103 and 104 are left for
        ' the check bytes.
        abConfigOutData(2) = 100
        ' Bytes 3 and 4 hold 6 and 1, as in the other function 101 frames, and they are counted
        ' inside the 100.
        abConfigOutData(3) = 6
        abConfigOutData(4) = 1
        ' Byte 5 carries 47 in this frame. It is the byte that differs from the other function 101
        ' frames.
        abConfigOutData(5) = 47
        ' Indices 6 and 7 are zero, as in StatusOutData. The first non-zero body byte is at index
        ' 8.
        abConfigOutData(6) = 0
        abConfigOutData(7) = 0
        ' The runs of zeros after each group of non-zero bytes pad the fields to fixed widths. A
        ' reader that slices the frame at fixed offsets depends on every field keeping its length,
        ' so a value must not be lengthened into the next field's bytes.
        abConfigOutData(8) = 75
        abConfigOutData(9) = 105
        abConfigOutData(10) = 114
        abConfigOutData(11) = 97
        abConfigOutData(12) = 110
        ' Indices 13 to 25 are 13 zeros between the five-byte run at 8 to 12 and the run that
        ' starts at 26. A longer value in the first run would use up these zeros, and one longer
        ' than 18 bytes would reach index 26 and overwrite the next run.
        abConfigOutData(13) = 0
        abConfigOutData(14) = 0
        abConfigOutData(15) = 0
        abConfigOutData(16) = 0
        abConfigOutData(17) = 0
        abConfigOutData(18) = 0
        abConfigOutData(19) = 0
        abConfigOutData(20) = 0
        abConfigOutData(21) = 0
        abConfigOutData(22) = 0
        abConfigOutData(23) = 0
        abConfigOutData(24) = 0
        abConfigOutData(25) = 0
        ' The second non-zero run is indices 26 to 30, again five bytes long. It is followed by 21
        ' zeros through index 51.
        abConfigOutData(26) = 97
        abConfigOutData(27) = 109
        abConfigOutData(28) = 117
        abConfigOutData(29) = 100
        abConfigOutData(30) = 97
        abConfigOutData(31) = 0
        abConfigOutData(32) = 0
        abConfigOutData(33) = 0
        abConfigOutData(34) = 0
        abConfigOutData(35) = 0
        abConfigOutData(36) = 0
        abConfigOutData(37) = 0
        abConfigOutData(38) = 0
        abConfigOutData(39) = 0
        abConfigOutData(40) = 0
        abConfigOutData(41) = 0
        abConfigOutData(42) = 0
        abConfigOutData(43) = 0
        abConfigOutData(44) = 0
        abConfigOutData(45) = 0
        abConfigOutData(46) = 0
        abConfigOutData(47) = 0
        abConfigOutData(48) = 0
        abConfigOutData(49) = 0
        abConfigOutData(50) = 0
        abConfigOutData(51) = 0
        ' Indices 52 to 54 form a three-byte run. Index 55 is a single zero between this run and
        ' the run starting at 56, the only place in the frame where two runs are separated by
        ' exactly one zero byte.
        abConfigOutData(52) = 49
        abConfigOutData(53) = 50
        abConfigOutData(54) = 50
        abConfigOutData(55) = 0
        ' The run from 56 to 68 is 13 bytes, the longest in this frame. It contains the value 32
        ' at index 62 between non-zero neighbours, so a reader that splits on zero bytes keeps it
        ' as one run.
        abConfigOutData(56) = 65
        abConfigOutData(57) = 115
        abConfigOutData(58) = 104
        abConfigOutData(59) = 119
        abConfigOutData(60) = 105
        abConfigOutData(61) = 110
        abConfigOutData(62) = 32
        abConfigOutData(63) = 71
        abConfigOutData(64) = 97
        abConfigOutData(65) = 116
        abConfigOutData(66) = 97
        abConfigOutData(67) = 100
        abConfigOutData(68) = 105
        ' Four zeros at indices 69 to 72 separate the 13-byte run from the nine-byte run at 73 to
        ' 81.
        abConfigOutData(69) = 0
        abConfigOutData(70) = 0
        abConfigOutData(71) = 0
        abConfigOutData(72) = 0
        abConfigOutData(73) = 72
        abConfigOutData(74) = 121
        abConfigOutData(75) = 100
        abConfigOutData(76) = 101
        abConfigOutData(77) = 114
        abConfigOutData(78) = 97
        abConfigOutData(79) = 98
        abConfigOutData(80) = 97
        abConfigOutData(81) = 100
        ' From index 82 through index 102, all 21 bytes are zero. They fill the rest of the 100
        ' counted bytes, because 3 + 100 - 1 = 102.
        abConfigOutData(82) = 0
        abConfigOutData(83) = 0
        abConfigOutData(84) = 0
        abConfigOutData(85) = 0
        abConfigOutData(86) = 0
        abConfigOutData(87) = 0
        abConfigOutData(88) = 0
        abConfigOutData(89) = 0
        abConfigOutData(90) = 0
        abConfigOutData(91) = 0
        abConfigOutData(92) = 0
        abConfigOutData(93) = 0
        abConfigOutData(94) = 0
        abConfigOutData(95) = 0
        abConfigOutData(96) = 0
        abConfigOutData(97) = 0
        abConfigOutData(98) = 0
        abConfigOutData(99) = 0
        abConfigOutData(100) = 0
        abConfigOutData(101) = 0
        abConfigOutData(102) = 0
        ' These are the CRC positions for bytes 0 to 102, low byte first. They must be recomputed
        ' after any edit above.
        abConfigOutData(103) = 28
        ' Index 104 is the last element the bound of 104 allows, so the check bytes end exactly
        ' where the array ends.
        abConfigOutData(104) = 113
        Return abConfigOutData
    End Function

    ''' <summary>
    ''' Builds a fresh 96-byte function 101 frame on every call.
    ''' </summary>
    Public Shared Function DebugInfoOutData() As Array
        ' The upper bound of 95 gives 96 bytes, which is the count byte of 91 plus 5.
        Dim abDebugInfoOutData(95) As Byte
        ' This frame also uses address 5 and function 101. Of its 88 body bytes, indices 6 to 93,
        ' only four are non-zero: indices 23, 71, 75 and 91.
        abDebugInfoOutData(0) = 5
        abDebugInfoOutData(1) = 101
        ' The 91 counted bytes run from index 3 to index 93.
        abDebugInfoOutData(2) = 91
        ' Bytes 3 and 4 again hold 6 and 1 and lie inside the 91 counted bytes.
        abDebugInfoOutData(3) = 6
        abDebugInfoOutData(4) = 1
        ' Byte 5 carries 51 in this frame.
        abDebugInfoOutData(5) = 51
        ' Indices 6 to 22 are all zero, 17 bytes.
        abDebugInfoOutData(6) = 0
        abDebugInfoOutData(7) = 0
        abDebugInfoOutData(8) = 0
        abDebugInfoOutData(9) = 0
        abDebugInfoOutData(10) = 0
        abDebugInfoOutData(11) = 0
        abDebugInfoOutData(12) = 0
        abDebugInfoOutData(13) = 0
        abDebugInfoOutData(14) = 0
        abDebugInfoOutData(15) = 0
        abDebugInfoOutData(16) = 0
        abDebugInfoOutData(17) = 0
        abDebugInfoOutData(18) = 0
        abDebugInfoOutData(19) = 0
        abDebugInfoOutData(20) = 0
        abDebugInfoOutData(21) = 0
        abDebugInfoOutData(22) = 0
        ' Index 23 holds 109, the first non-zero body byte.
        abDebugInfoOutData(23) = 109
        ' Indices 24 to 70 are 47 zero bytes, the longest zero stretch in this frame.
        abDebugInfoOutData(24) = 0
        abDebugInfoOutData(25) = 0
        abDebugInfoOutData(26) = 0
        abDebugInfoOutData(27) = 0
        abDebugInfoOutData(28) = 0
        abDebugInfoOutData(29) = 0
        abDebugInfoOutData(30) = 0
        abDebugInfoOutData(31) = 0
        abDebugInfoOutData(32) = 0
        abDebugInfoOutData(33) = 0
        abDebugInfoOutData(34) = 0
        abDebugInfoOutData(35) = 0
        abDebugInfoOutData(36) = 0
        abDebugInfoOutData(37) = 0
        abDebugInfoOutData(38) = 0
        abDebugInfoOutData(39) = 0
        abDebugInfoOutData(40) = 0
        abDebugInfoOutData(41) = 0
        abDebugInfoOutData(42) = 0
        abDebugInfoOutData(43) = 0
        abDebugInfoOutData(44) = 0
        abDebugInfoOutData(45) = 0
        abDebugInfoOutData(46) = 0
        abDebugInfoOutData(47) = 0
        abDebugInfoOutData(48) = 0
        abDebugInfoOutData(49) = 0
        abDebugInfoOutData(50) = 0
        abDebugInfoOutData(51) = 0
        abDebugInfoOutData(52) = 0
        abDebugInfoOutData(53) = 0
        abDebugInfoOutData(54) = 0
        abDebugInfoOutData(55) = 0
        abDebugInfoOutData(56) = 0
        abDebugInfoOutData(57) = 0
        abDebugInfoOutData(58) = 0
        abDebugInfoOutData(59) = 0
        abDebugInfoOutData(60) = 0
        abDebugInfoOutData(61) = 0
        abDebugInfoOutData(62) = 0
        abDebugInfoOutData(63) = 0
        abDebugInfoOutData(64) = 0
        abDebugInfoOutData(65) = 0
        abDebugInfoOutData(66) = 0
        abDebugInfoOutData(67) = 0
        abDebugInfoOutData(68) = 0
        abDebugInfoOutData(69) = 0
        abDebugInfoOutData(70) = 0
        ' Index 71 holds 2, and index 75 holds 13, with three zeros between them at 72 to 74.
        abDebugInfoOutData(71) = 2
        abDebugInfoOutData(72) = 0
        abDebugInfoOutData(73) = 0
        abDebugInfoOutData(74) = 0
        abDebugInfoOutData(75) = 13
        abDebugInfoOutData(76) = 0
        abDebugInfoOutData(77) = 0
        abDebugInfoOutData(78) = 0
        abDebugInfoOutData(79) = 0
        abDebugInfoOutData(80) = 0
        abDebugInfoOutData(81) = 0
        abDebugInfoOutData(82) = 0
        abDebugInfoOutData(83) = 0
        abDebugInfoOutData(84) = 0
        abDebugInfoOutData(85) = 0
        abDebugInfoOutData(86) = 0
        abDebugInfoOutData(87) = 0
        abDebugInfoOutData(88) = 0
        abDebugInfoOutData(89) = 0
        abDebugInfoOutData(90) = 0
        ' Index 91 holds 10. Indices 92 and 93 after it are zero and are the last two counted
        ' bytes, because 3 + 91 - 1 = 93.
        abDebugInfoOutData(91) = 10
        abDebugInfoOutData(92) = 0
        abDebugInfoOutData(93) = 0
        ' These are the CRC positions for bytes 0 to 93, low byte first.
        abDebugInfoOutData(94) = 74
        ' Index 95 is the last element the bound of 95 allows.
        abDebugInfoOutData(95) = 76
        Return abDebugInfoOutData
    End Function

    ''' <summary>
    ''' Builds a Modbus function 43, MEI type 14 (Read Device Identification) reply for three
    ''' objects. This reply has no overall byte count. Its length follows only from the object count
    ''' and the length byte in front of each object.
    ''' </summary>
    Public Shared Function DeviceIDBasicOutData() As Array
        ' The upper bound of 61 gives 62 bytes: 8 leading bytes, three objects of 2 + 29, 2 + 9
        ' and 2 + 8 bytes, and 2 check bytes. 8 + 31 + 11 + 10 + 2 = 62.
        Dim abDeviceIDBasicOutData(61) As Byte
        ' Index 0 is 5, the same address as the function 101 frames, not the 1 used by the
        ' function 3 and 4 replies.
        abDeviceIDBasicOutData(0) = 5
        ' Function 43 with MEI type 14 in byte 2 marks this as a device identification reply
        ' rather than a register read.
        abDeviceIDBasicOutData(1) = 43
        abDeviceIDBasicOutData(2) = 14
        ' Byte 3 is the read device ID code (1 asks for the basic objects) and byte 4 is the
        ' conformity level.
        abDeviceIDBasicOutData(3) = 1
        abDeviceIDBasicOutData(4) = 1
        ' A "more follows" value of 0 and a next object id of 0 tell the reader that all objects
        ' are in this one frame, so no follow-up request is expected.
        abDeviceIDBasicOutData(5) = 0
        abDeviceIDBasicOutData(6) = 0
        ' This is the number of objects that follow. It must match the three id and length groups
        ' below, or a reader walking the objects will run into the check bytes.
        abDeviceIDBasicOutData(7) = 3
        ' Object 0 is the vendor name in the Modbus basic set. Its length byte of 29 spans indices
        ' 10 to 38, and that span includes the zero at index 38.
        abDeviceIDBasicOutData(8) = 0
        ' Each object is an id byte, a length byte, and then exactly that many bytes. A reader
        ' finds the next object by adding 2 plus the length: 8 + 2 + 29 = 39 is where object 1's
        ' id sits, and 39 + 2 + 9 = 50 is where object 2's id sits.
        abDeviceIDBasicOutData(9) = 29
        ' The bytes of object 0 start at index 10 and contain no zero until index 38. A reader
        ' that takes all 29 bytes gets a trailing zero, and one that stops at the first zero gets
        ' 28 bytes.
        abDeviceIDBasicOutData(10) = 69
        abDeviceIDBasicOutData(11) = 77
        abDeviceIDBasicOutData(12) = 69
        abDeviceIDBasicOutData(13) = 82
        abDeviceIDBasicOutData(14) = 83
        abDeviceIDBasicOutData(15) = 79
        abDeviceIDBasicOutData(16) = 78
        abDeviceIDBasicOutData(17) = 45
        abDeviceIDBasicOutData(18) = 67
        abDeviceIDBasicOutData(19) = 76
        abDeviceIDBasicOutData(20) = 73
        abDeviceIDBasicOutData(21) = 77
        abDeviceIDBasicOutData(22) = 65
        abDeviceIDBasicOutData(23) = 84
        abDeviceIDBasicOutData(24) = 69
        abDeviceIDBasicOutData(25) = 45
        abDeviceIDBasicOutData(26) = 84
        abDeviceIDBasicOutData(27) = 69
        abDeviceIDBasicOutData(28) = 67
        abDeviceIDBasicOutData(29) = 72
        abDeviceIDBasicOutData(30) = 78
        abDeviceIDBasicOutData(31) = 79
        abDeviceIDBasicOutData(32) = 76
        abDeviceIDBasicOutData(33) = 79
        abDeviceIDBasicOutData(34) = 71
        abDeviceIDBasicOutData(35) = 73
        abDeviceIDBasicOutData(36) = 69
        abDeviceIDBasicOutData(37) = 83
        abDeviceIDBasicOutData(38) = 0
        ' Object 1 is the product code. Its length byte of 9 spans indices 41 to 49, and that span
        ' includes the zero at index 49.
        abDeviceIDBasicOutData(39) = 1
        ' A length of 9 from index 41 ends at 49, so 49 + 1 = 50 must be the next object's id,
        ' which it is.
        abDeviceIDBasicOutData(40) = 9
        abDeviceIDBasicOutData(41) = 53
        abDeviceIDBasicOutData(42) = 50
        abDeviceIDBasicOutData(43) = 57
        abDeviceIDBasicOutData(44) = 45
        abDeviceIDBasicOutData(45) = 48
        abDeviceIDBasicOutData(46) = 49
        abDeviceIDBasicOutData(47) = 55
        abDeviceIDBasicOutData(48) = 48
        abDeviceIDBasicOutData(49) = 0
        ' Object 2 is the major and minor revision. Its length byte of 8 spans indices 52 to 59,
        ' and that span includes the zero at index 59.
        abDeviceIDBasicOutData(50) = 2
        ' After object 2, 52 + 8 = 60 is the first index past the objects. The check bytes start
        ' there, and nothing else follows them.
        abDeviceIDBasicOutData(51) = 8
        abDeviceIDBasicOutData(52) = 50
        abDeviceIDBasicOutData(53) = 46
        abDeviceIDBasicOutData(54) = 48
        abDeviceIDBasicOutData(55) = 51
        abDeviceIDBasicOutData(56) = 70
        abDeviceIDBasicOutData(57) = 50
        abDeviceIDBasicOutData(58) = 51
        abDeviceIDBasicOutData(59) = 0
        ' These are the CRC positions for bytes 0 to 59, low byte first. Changing any object's
        ' text or length means recomputing them and the Dim bound.
        abDeviceIDBasicOutData(60) = 109
        ' Index 61 is the last element the bound of 61 allows. Adding a fourth object means
        ' raising the object count at index 7, the bound and the check bytes together.
        abDeviceIDBasicOutData(61) = 13
        Return abDeviceIDBasicOutData
    End Function

    ''' <summary>
    ''' Builds a fresh 65-byte function 101 frame on every call.
    ''' </summary>
    Public Shared Function HistoryCumulativeOutData() As Array
        ' The upper bound of 64 gives 65 bytes, which is the count byte of 60 plus 5.
        Dim abHistoryCumulativeOutData(64) As Byte
        ' Of the 57 body bytes, indices 6 to 62, only indices 7 and 19 are non-zero.
        abHistoryCumulativeOutData(0) = 5
        abHistoryCumulativeOutData(1) = 101
        ' The 60 counted bytes run from index 3 to index 62.
        abHistoryCumulativeOutData(2) = 60
        ' Bytes 3 and 4 again hold 6 and 1 inside the counted region.
        abHistoryCumulativeOutData(3) = 6
        abHistoryCumulativeOutData(4) = 1
        ' Byte 5 carries 46 in this frame.
        abHistoryCumulativeOutData(5) = 46
        abHistoryCumulativeOutData(6) = 0
        ' Index 7 holds 1. The same 0, 1 pair at indices 6 and 7 also opens the body of
        ' HistoryRecentAlarmOutData.
        abHistoryCumulativeOutData(7) = 1
        abHistoryCumulativeOutData(8) = 0
        abHistoryCumulativeOutData(9) = 0
        abHistoryCumulativeOutData(10) = 0
        abHistoryCumulativeOutData(11) = 0
        abHistoryCumulativeOutData(12) = 0
        abHistoryCumulativeOutData(13) = 0
        abHistoryCumulativeOutData(14) = 0
        abHistoryCumulativeOutData(15) = 0
        abHistoryCumulativeOutData(16) = 0
        abHistoryCumulativeOutData(17) = 0
        abHistoryCumulativeOutData(18) = 0
        ' Index 19 holds 73, twelve positions after the 1 at index 7. Everything between them is
        ' zero.
        abHistoryCumulativeOutData(19) = 73
        ' Indices 20 to 62 are 43 zero bytes that run to the end of the counted region, because 3
        ' + 60 - 1 = 62.
        abHistoryCumulativeOutData(20) = 0
        abHistoryCumulativeOutData(21) = 0
        abHistoryCumulativeOutData(22) = 0
        abHistoryCumulativeOutData(23) = 0
        abHistoryCumulativeOutData(24) = 0
        abHistoryCumulativeOutData(25) = 0
        abHistoryCumulativeOutData(26) = 0
        abHistoryCumulativeOutData(27) = 0
        abHistoryCumulativeOutData(28) = 0
        abHistoryCumulativeOutData(29) = 0
        abHistoryCumulativeOutData(30) = 0
        abHistoryCumulativeOutData(31) = 0
        abHistoryCumulativeOutData(32) = 0
        abHistoryCumulativeOutData(33) = 0
        abHistoryCumulativeOutData(34) = 0
        abHistoryCumulativeOutData(35) = 0
        abHistoryCumulativeOutData(36) = 0
        abHistoryCumulativeOutData(37) = 0
        abHistoryCumulativeOutData(38) = 0
        abHistoryCumulativeOutData(39) = 0
        abHistoryCumulativeOutData(40) = 0
        abHistoryCumulativeOutData(41) = 0
        abHistoryCumulativeOutData(42) = 0
        abHistoryCumulativeOutData(43) = 0
        abHistoryCumulativeOutData(44) = 0
        abHistoryCumulativeOutData(45) = 0
        abHistoryCumulativeOutData(46) = 0
        abHistoryCumulativeOutData(47) = 0
        abHistoryCumulativeOutData(48) = 0
        abHistoryCumulativeOutData(49) = 0
        abHistoryCumulativeOutData(50) = 0
        abHistoryCumulativeOutData(51) = 0
        abHistoryCumulativeOutData(52) = 0
        abHistoryCumulativeOutData(53) = 0
        abHistoryCumulativeOutData(54) = 0
        abHistoryCumulativeOutData(55) = 0
        abHistoryCumulativeOutData(56) = 0
        abHistoryCumulativeOutData(57) = 0
        abHistoryCumulativeOutData(58) = 0
        abHistoryCumulativeOutData(59) = 0
        abHistoryCumulativeOutData(60) = 0
        abHistoryCumulativeOutData(61) = 0
        abHistoryCumulativeOutData(62) = 0
        ' These are the CRC positions for bytes 0 to 62, low byte first.
        abHistoryCumulativeOutData(63) = 253
        ' Index 64 is the last element the bound of 64 allows.
        abHistoryCumulativeOutData(64) = 8
        Return abHistoryCumulativeOutData
    End Function

    ''' <summary>
    ''' Builds a fresh 160-byte function 101 frame on every call.
    ''' </summary>
    Public Shared Function HistoryRecentAlarmOutData() As Array
        ' The bound of 159 gives 160 bytes, which is the count byte of 155 plus 5: three leading
        ' bytes, 155 counted bytes and two trailing bytes. The bound and the count byte must be
        ' changed together.
        Dim abHistoryRecentAlarmOutData(159) As Byte
        abHistoryRecentAlarmOutData(0) = 5
        abHistoryRecentAlarmOutData(1) = 101
        ' The 155 counted bytes run from index 3 to index 157, because 3 + 155 - 1 = 157. This is
        ' the largest count among the five function 101 frames (36, 100, 91, 60 and 155), and it
        ' still fits in one byte.
        abHistoryRecentAlarmOutData(2) = 155
        abHistoryRecentAlarmOutData(3) = 6
        abHistoryRecentAlarmOutData(4) = 1
        ' Byte 5 carries 45 in this frame.
        abHistoryRecentAlarmOutData(5) = 45
        ' Indices 6 and 7 hold 0 and 1, as in HistoryCumulativeOutData. Bytes 3 and 4 before them
        ' hold the usual 6 and 1.
        abHistoryRecentAlarmOutData(6) = 0
        abHistoryRecentAlarmOutData(7) = 1
        ' Indices 8 to 16 hold the three-byte group 2, 7, 27 three times in a row, starting at 8,
        ' 11 and 14.
        abHistoryRecentAlarmOutData(8) = 2
        abHistoryRecentAlarmOutData(9) = 7
        abHistoryRecentAlarmOutData(10) = 27
        abHistoryRecentAlarmOutData(11) = 2
        abHistoryRecentAlarmOutData(12) = 7
        abHistoryRecentAlarmOutData(13) = 27
        abHistoryRecentAlarmOutData(14) = 2
        abHistoryRecentAlarmOutData(15) = 7
        abHistoryRecentAlarmOutData(16) = 27
        ' Index 17 holds 7, and indices 18 to 20 after it are zero.
        abHistoryRecentAlarmOutData(17) = 7
        abHistoryRecentAlarmOutData(18) = 0
        abHistoryRecentAlarmOutData(19) = 0
        abHistoryRecentAlarmOutData(20) = 0
        ' The group 15, 0, x appears three times: at 21 to 23 with x = 98, at 36 to 38 with 108,
        ' and at 96 to 98 with 109. The first two starts are 15 bytes apart and the last two are
        ' 60 bytes apart, which is four times 15.
        abHistoryRecentAlarmOutData(21) = 15
        abHistoryRecentAlarmOutData(22) = 0
        abHistoryRecentAlarmOutData(23) = 98
        abHistoryRecentAlarmOutData(24) = 0
        abHistoryRecentAlarmOutData(25) = 0
        abHistoryRecentAlarmOutData(26) = 0
        abHistoryRecentAlarmOutData(27) = 0
        abHistoryRecentAlarmOutData(28) = 0
        abHistoryRecentAlarmOutData(29) = 0
        abHistoryRecentAlarmOutData(30) = 0
        abHistoryRecentAlarmOutData(31) = 0
        abHistoryRecentAlarmOutData(32) = 0
        abHistoryRecentAlarmOutData(33) = 0
        abHistoryRecentAlarmOutData(34) = 0
        abHistoryRecentAlarmOutData(35) = 0
        ' This is the second 15, 0 group, with 108 at index 38. Indices 24 to 35 between the first
        ' and second groups are zero.
        abHistoryRecentAlarmOutData(36) = 15
        abHistoryRecentAlarmOutData(37) = 0
        abHistoryRecentAlarmOutData(38) = 108
        abHistoryRecentAlarmOutData(39) = 0
        abHistoryRecentAlarmOutData(40) = 0
        abHistoryRecentAlarmOutData(41) = 0
        abHistoryRecentAlarmOutData(42) = 0
        abHistoryRecentAlarmOutData(43) = 0
        abHistoryRecentAlarmOutData(44) = 0
        abHistoryRecentAlarmOutData(45) = 0
        abHistoryRecentAlarmOutData(46) = 0
        abHistoryRecentAlarmOutData(47) = 0
        abHistoryRecentAlarmOutData(48) = 0
        abHistoryRecentAlarmOutData(49) = 0
        abHistoryRecentAlarmOutData(50) = 0
        abHistoryRecentAlarmOutData(51) = 0
        abHistoryRecentAlarmOutData(52) = 0
        abHistoryRecentAlarmOutData(53) = 0
        abHistoryRecentAlarmOutData(54) = 0
        abHistoryRecentAlarmOutData(55) = 0
        abHistoryRecentAlarmOutData(56) = 0
        abHistoryRecentAlarmOutData(57) = 0
        abHistoryRecentAlarmOutData(58) = 0
        abHistoryRecentAlarmOutData(59) = 0
        abHistoryRecentAlarmOutData(60) = 0
        abHistoryRecentAlarmOutData(61) = 0
        abHistoryRecentAlarmOutData(62) = 0
        abHistoryRecentAlarmOutData(63) = 0
        abHistoryRecentAlarmOutData(64) = 0
        abHistoryRecentAlarmOutData(65) = 0
        abHistoryRecentAlarmOutData(66) = 0
        abHistoryRecentAlarmOutData(67) = 0
        abHistoryRecentAlarmOutData(68) = 0
        abHistoryRecentAlarmOutData(69) = 0
        abHistoryRecentAlarmOutData(70) = 0
        abHistoryRecentAlarmOutData(71) = 0
        abHistoryRecentAlarmOutData(72) = 0
        abHistoryRecentAlarmOutData(73) = 0
        abHistoryRecentAlarmOutData(74) = 0
        abHistoryRecentAlarmOutData(75) = 0
        abHistoryRecentAlarmOutData(76) = 0
        abHistoryRecentAlarmOutData(77) = 0
        abHistoryRecentAlarmOutData(78) = 0
        abHistoryRecentAlarmOutData(79) = 0
        abHistoryRecentAlarmOutData(80) = 0
        abHistoryRecentAlarmOutData(81) = 0
        abHistoryRecentAlarmOutData(82) = 0
        abHistoryRecentAlarmOutData(83) = 0
        abHistoryRecentAlarmOutData(84) = 0
        abHistoryRecentAlarmOutData(85) = 0
        abHistoryRecentAlarmOutData(86) = 0
        abHistoryRecentAlarmOutData(87) = 0
        abHistoryRecentAlarmOutData(88) = 0
        abHistoryRecentAlarmOutData(89) = 0
        abHistoryRecentAlarmOutData(90) = 0
        abHistoryRecentAlarmOutData(91) = 0
        abHistoryRecentAlarmOutData(92) = 0
        abHistoryRecentAlarmOutData(93) = 0
        abHistoryRecentAlarmOutData(94) = 0
        abHistoryRecentAlarmOutData(95) = 0
        ' This is the third 15, 0 group, with 109 at index 98. Indices 39 to 95 before it are 57
        ' zeros.
        abHistoryRecentAlarmOutData(96) = 15
        abHistoryRecentAlarmOutData(97) = 0
        abHistoryRecentAlarmOutData(98) = 109
        ' From index 99 through index 157, every byte is zero, 59 bytes, which closes the 155
        ' counted bytes.
        abHistoryRecentAlarmOutData(99) = 0
        abHistoryRecentAlarmOutData(100) = 0
        abHistoryRecentAlarmOutData(101) = 0
        abHistoryRecentAlarmOutData(102) = 0
        abHistoryRecentAlarmOutData(103) = 0
        abHistoryRecentAlarmOutData(104) = 0
        abHistoryRecentAlarmOutData(105) = 0
        abHistoryRecentAlarmOutData(106) = 0
        abHistoryRecentAlarmOutData(107) = 0
        abHistoryRecentAlarmOutData(108) = 0
        abHistoryRecentAlarmOutData(109) = 0
        abHistoryRecentAlarmOutData(110) = 0
        abHistoryRecentAlarmOutData(111) = 0
        abHistoryRecentAlarmOutData(112) = 0
        abHistoryRecentAlarmOutData(113) = 0
        abHistoryRecentAlarmOutData(114) = 0
        abHistoryRecentAlarmOutData(115) = 0
        abHistoryRecentAlarmOutData(116) = 0
        abHistoryRecentAlarmOutData(117) = 0
        abHistoryRecentAlarmOutData(118) = 0
        abHistoryRecentAlarmOutData(119) = 0
        abHistoryRecentAlarmOutData(120) = 0
        abHistoryRecentAlarmOutData(121) = 0
        abHistoryRecentAlarmOutData(122) = 0
        abHistoryRecentAlarmOutData(123) = 0
        abHistoryRecentAlarmOutData(124) = 0
        abHistoryRecentAlarmOutData(125) = 0
        abHistoryRecentAlarmOutData(126) = 0
        abHistoryRecentAlarmOutData(127) = 0
        abHistoryRecentAlarmOutData(128) = 0
        abHistoryRecentAlarmOutData(129) = 0
        abHistoryRecentAlarmOutData(130) = 0
        abHistoryRecentAlarmOutData(131) = 0
        abHistoryRecentAlarmOutData(132) = 0
        abHistoryRecentAlarmOutData(133) = 0
        abHistoryRecentAlarmOutData(134) = 0
        abHistoryRecentAlarmOutData(135) = 0
        abHistoryRecentAlarmOutData(136) = 0
        abHistoryRecentAlarmOutData(137) = 0
        abHistoryRecentAlarmOutData(138) = 0
        abHistoryRecentAlarmOutData(139) = 0
        abHistoryRecentAlarmOutData(140) = 0
        abHistoryRecentAlarmOutData(141) = 0
        abHistoryRecentAlarmOutData(142) = 0
        abHistoryRecentAlarmOutData(143) = 0
        abHistoryRecentAlarmOutData(144) = 0
        abHistoryRecentAlarmOutData(145) = 0
        abHistoryRecentAlarmOutData(146) = 0
        abHistoryRecentAlarmOutData(147) = 0
        abHistoryRecentAlarmOutData(148) = 0
        abHistoryRecentAlarmOutData(149) = 0
        abHistoryRecentAlarmOutData(150) = 0
        abHistoryRecentAlarmOutData(151) = 0
        abHistoryRecentAlarmOutData(152) = 0
        abHistoryRecentAlarmOutData(153) = 0
        abHistoryRecentAlarmOutData(154) = 0
        abHistoryRecentAlarmOutData(155) = 0
        abHistoryRecentAlarmOutData(156) = 0
        abHistoryRecentAlarmOutData(157) = 0
        ' Indices 158 and 159 are the two bytes after the counted region, at count plus 3 and
        ' count plus 4, the same place as the check bytes in the other frames. They must be
        ' recomputed after any edit to indices 0 to 157.
        abHistoryRecentAlarmOutData(158) = 3
        abHistoryRecentAlarmOutData(159) = 154
        Return abHistoryRecentAlarmOutData
    End Function

    ''' <summary>
    ''' Builds a fresh Modbus function 4 (read input registers) reply from address 1. The layout is
    ''' address, function, byte count, register data, then two check bytes.
    ''' </summary>
    Public Shared Function ReadStatusAssetInformationResponse() As Array
        ' The upper bound of 222 gives 223 bytes, which is the count byte of 218 plus 5.
        Dim abReadStatusAssetInformationResponse(222) As Byte
        ' Address 1 and function 4 follow the standard read input registers layout. A Modbus reply
        ' to a request for N registers carries 2 × N data bytes, so this frame fits only a request
        ' whose register count gives 218 bytes.
        abReadStatusAssetInformationResponse(0) = 1
        abReadStatusAssetInformationResponse(1) = 4
        ' A function 3 or 4 byte count is always even, two bytes per register. Here 218 is 109
        ' registers. It is a single byte, and Modbus caps a read at 125 registers, so it can never
        ' exceed 250.
        abReadStatusAssetInformationResponse(2) = 218
        ' Register data is sent high byte first. Each pair from here on is one 16-bit register
        ' with its high byte at the even index.
        abReadStatusAssetInformationResponse(3) = 0
        ' Register pairs start at odd indices: 3 and 4, then 5 and 6, and so on, with the high
        ' byte first. Indices 3 to 16 hold seven registers whose high byte is zero, so each value
        ' sits in the low byte alone; for example, 3 and 4 read 0 × 256 + 51 = 51.
        abReadStatusAssetInformationResponse(4) = 51
        abReadStatusAssetInformationResponse(5) = 0
        abReadStatusAssetInformationResponse(6) = 46
        abReadStatusAssetInformationResponse(7) = 0
        abReadStatusAssetInformationResponse(8) = 48
        abReadStatusAssetInformationResponse(9) = 0
        abReadStatusAssetInformationResponse(10) = 52
        abReadStatusAssetInformationResponse(11) = 0
        abReadStatusAssetInformationResponse(12) = 70
        abReadStatusAssetInformationResponse(13) = 0
        abReadStatusAssetInformationResponse(14) = 48
        abReadStatusAssetInformationResponse(15) = 0
        abReadStatusAssetInformationResponse(16) = 50
        ' Indices 17 and 18 form an all-zero register that ends the first group. The rest of the
        ' data keeps this pattern: runs of registers with a zero high byte, split by all-zero
        ' registers at 41-42, 65-66, 101-102, 123-124, 181-182 and 199-200.
        abReadStatusAssetInformationResponse(17) = 0
        abReadStatusAssetInformationResponse(18) = 0
        ' Indices 19 and 20 start the second group with 0 × 256 + 77 = 77. Every register through
        ' index 40 again has a zero high byte.
        abReadStatusAssetInformationResponse(19) = 0
        abReadStatusAssetInformationResponse(20) = 77
        abReadStatusAssetInformationResponse(21) = 0
        abReadStatusAssetInformationResponse(22) = 79
        abReadStatusAssetInformationResponse(23) = 0
        abReadStatusAssetInformationResponse(24) = 68
        abReadStatusAssetInformationResponse(25) = 0
        abReadStatusAssetInformationResponse(26) = 85
        abReadStatusAssetInformationResponse(27) = 0
        abReadStatusAssetInformationResponse(28) = 76
        abReadStatusAssetInformationResponse(29) = 0
        abReadStatusAssetInformationResponse(30) = 69
        abReadStatusAssetInformationResponse(31) = 0
        abReadStatusAssetInformationResponse(32) = 77
        abReadStatusAssetInformationResponse(33) = 0
        abReadStatusAssetInformationResponse(34) = 79
        abReadStatusAssetInformationResponse(35) = 0
        abReadStatusAssetInformationResponse(36) = 68
        abReadStatusAssetInformationResponse(37) = 0
        abReadStatusAssetInformationResponse(38) = 69
        abReadStatusAssetInformationResponse(39) = 0
        abReadStatusAssetInformationResponse(40) = 76
        abReadStatusAssetInformationResponse(41) = 0
        abReadStatusAssetInformationResponse(42) = 0
        abReadStatusAssetInformationResponse(43) = 0
        abReadStatusAssetInformationResponse(44) = 65
        abReadStatusAssetInformationResponse(45) = 0
        abReadStatusAssetInformationResponse(46) = 83
        abReadStatusAssetInformationResponse(47) = 0
        abReadStatusAssetInformationResponse(48) = 83
        abReadStatusAssetInformationResponse(49) = 0
        abReadStatusAssetInformationResponse(50) = 69
        abReadStatusAssetInformationResponse(51) = 0
        abReadStatusAssetInformationResponse(52) = 84
        abReadStatusAssetInformationResponse(53) = 0
        abReadStatusAssetInformationResponse(54) = 83
        abReadStatusAssetInformationResponse(55) = 0
        abReadStatusAssetInformationResponse(56) = 69
        abReadStatusAssetInformationResponse(57) = 0
        abReadStatusAssetInformationResponse(58) = 82
        abReadStatusAssetInformationResponse(59) = 0
        abReadStatusAssetInformationResponse(60) = 73
        abReadStatusAssetInformationResponse(61) = 0
        abReadStatusAssetInformationResponse(62) = 65
        abReadStatusAssetInformationResponse(63) = 0
        abReadStatusAssetInformationResponse(64) = 76
        abReadStatusAssetInformationResponse(65) = 0
        abReadStatusAssetInformationResponse(66) = 0
        abReadStatusAssetInformationResponse(67) = 0
        abReadStatusAssetInformationResponse(68) = 65
        abReadStatusAssetInformationResponse(69) = 0
        abReadStatusAssetInformationResponse(70) = 83
        abReadStatusAssetInformationResponse(71) = 0
        abReadStatusAssetInformationResponse(72) = 83
        abReadStatusAssetInformationResponse(73) = 0
        abReadStatusAssetInformationResponse(74) = 69
        abReadStatusAssetInformationResponse(75) = 0
        abReadStatusAssetInformationResponse(76) = 84
        abReadStatusAssetInformationResponse(77) = 0
        abReadStatusAssetInformationResponse(78) = 77
        abReadStatusAssetInformationResponse(79) = 0
        abReadStatusAssetInformationResponse(80) = 79
        abReadStatusAssetInformationResponse(81) = 0
        abReadStatusAssetInformationResponse(82) = 68
        abReadStatusAssetInformationResponse(83) = 0
        abReadStatusAssetInformationResponse(84) = 69
        abReadStatusAssetInformationResponse(85) = 0
        abReadStatusAssetInformationResponse(86) = 76
        abReadStatusAssetInformationResponse(87) = 0
        abReadStatusAssetInformationResponse(88) = 78
        abReadStatusAssetInformationResponse(89) = 0
        abReadStatusAssetInformationResponse(90) = 85
        abReadStatusAssetInformationResponse(91) = 0
        abReadStatusAssetInformationResponse(92) = 77
        abReadStatusAssetInformationResponse(93) = 0
        abReadStatusAssetInformationResponse(94) = 66
        abReadStatusAssetInformationResponse(95) = 0
        abReadStatusAssetInformationResponse(96) = 69
        abReadStatusAssetInformationResponse(97) = 0
        abReadStatusAssetInformationResponse(98) = 82
        abReadStatusAssetInformationResponse(99) = 0
        abReadStatusAssetInformationResponse(100) = 49
        ' Indices 101 and 102 form another all-zero register. Before it, index 100 holds 49 as the
        ' low byte of the register at 99 and 100.
        abReadStatusAssetInformationResponse(101) = 0
        abReadStatusAssetInformationResponse(102) = 0
        abReadStatusAssetInformationResponse(103) = 0
        abReadStatusAssetInformationResponse(104) = 83
        abReadStatusAssetInformationResponse(105) = 0
        abReadStatusAssetInformationResponse(106) = 69
        abReadStatusAssetInformationResponse(107) = 0
        abReadStatusAssetInformationResponse(108) = 82
        abReadStatusAssetInformationResponse(109) = 0
        abReadStatusAssetInformationResponse(110) = 73
        abReadStatusAssetInformationResponse(111) = 0
        abReadStatusAssetInformationResponse(112) = 65
        abReadStatusAssetInformationResponse(113) = 0
        abReadStatusAssetInformationResponse(114) = 76
        abReadStatusAssetInformationResponse(115) = 0
        abReadStatusAssetInformationResponse(116) = 45
        abReadStatusAssetInformationResponse(117) = 0
        abReadStatusAssetInformationResponse(118) = 49
        abReadStatusAssetInformationResponse(119) = 0
        abReadStatusAssetInformationResponse(120) = 50
        abReadStatusAssetInformationResponse(121) = 0
        abReadStatusAssetInformationResponse(122) = 51
        abReadStatusAssetInformationResponse(123) = 0
        abReadStatusAssetInformationResponse(124) = 0
        abReadStatusAssetInformationResponse(125) = 0
        abReadStatusAssetInformationResponse(126) = 69
        abReadStatusAssetInformationResponse(127) = 0
        abReadStatusAssetInformationResponse(128) = 77
        abReadStatusAssetInformationResponse(129) = 0
        abReadStatusAssetInformationResponse(130) = 69
        abReadStatusAssetInformationResponse(131) = 0
        abReadStatusAssetInformationResponse(132) = 82
        abReadStatusAssetInformationResponse(133) = 0
        abReadStatusAssetInformationResponse(134) = 83
        abReadStatusAssetInformationResponse(135) = 0
        abReadStatusAssetInformationResponse(136) = 79
        abReadStatusAssetInformationResponse(137) = 0
        abReadStatusAssetInformationResponse(138) = 78
        abReadStatusAssetInformationResponse(139) = 0
        abReadStatusAssetInformationResponse(140) = 45
        abReadStatusAssetInformationResponse(141) = 0
        abReadStatusAssetInformationResponse(142) = 67
        abReadStatusAssetInformationResponse(143) = 0
        abReadStatusAssetInformationResponse(144) = 76
        abReadStatusAssetInformationResponse(145) = 0
        abReadStatusAssetInformationResponse(146) = 73
        abReadStatusAssetInformationResponse(147) = 0
        abReadStatusAssetInformationResponse(148) = 77
        abReadStatusAssetInformationResponse(149) = 0
        abReadStatusAssetInformationResponse(150) = 65
        abReadStatusAssetInformationResponse(151) = 0
        abReadStatusAssetInformationResponse(152) = 84
        abReadStatusAssetInformationResponse(153) = 0
        abReadStatusAssetInformationResponse(154) = 69
        abReadStatusAssetInformationResponse(155) = 0
        abReadStatusAssetInformationResponse(156) = 45
        abReadStatusAssetInformationResponse(157) = 0
        abReadStatusAssetInformationResponse(158) = 84
        abReadStatusAssetInformationResponse(159) = 0
        abReadStatusAssetInformationResponse(160) = 69
        abReadStatusAssetInformationResponse(161) = 0
        abReadStatusAssetInformationResponse(162) = 67
        abReadStatusAssetInformationResponse(163) = 0
        abReadStatusAssetInformationResponse(164) = 72
        abReadStatusAssetInformationResponse(165) = 0
        abReadStatusAssetInformationResponse(166) = 78
        abReadStatusAssetInformationResponse(167) = 0
        abReadStatusAssetInformationResponse(168) = 79
        abReadStatusAssetInformationResponse(169) = 0
        abReadStatusAssetInformationResponse(170) = 76
        abReadStatusAssetInformationResponse(171) = 0
        abReadStatusAssetInformationResponse(172) = 79
        abReadStatusAssetInformationResponse(173) = 0
        abReadStatusAssetInformationResponse(174) = 71
        abReadStatusAssetInformationResponse(175) = 0
        abReadStatusAssetInformationResponse(176) = 73
        abReadStatusAssetInformationResponse(177) = 0
        abReadStatusAssetInformationResponse(178) = 69
        abReadStatusAssetInformationResponse(179) = 0
        abReadStatusAssetInformationResponse(180) = 83
        abReadStatusAssetInformationResponse(181) = 0
        abReadStatusAssetInformationResponse(182) = 0
        abReadStatusAssetInformationResponse(183) = 0
        abReadStatusAssetInformationResponse(184) = 53
        abReadStatusAssetInformationResponse(185) = 0
        abReadStatusAssetInformationResponse(186) = 50
        abReadStatusAssetInformationResponse(187) = 0
        abReadStatusAssetInformationResponse(188) = 54
        abReadStatusAssetInformationResponse(189) = 0
        abReadStatusAssetInformationResponse(190) = 45
        abReadStatusAssetInformationResponse(191) = 0
        abReadStatusAssetInformationResponse(192) = 57
        abReadStatusAssetInformationResponse(193) = 0
        abReadStatusAssetInformationResponse(194) = 57
        abReadStatusAssetInformationResponse(195) = 0
        abReadStatusAssetInformationResponse(196) = 57
        abReadStatusAssetInformationResponse(197) = 0
        abReadStatusAssetInformationResponse(198) = 55
        abReadStatusAssetInformationResponse(199) = 0
        abReadStatusAssetInformationResponse(200) = 0
        abReadStatusAssetInformationResponse(201) = 0
        abReadStatusAssetInformationResponse(202) = 80
        abReadStatusAssetInformationResponse(203) = 0
        abReadStatusAssetInformationResponse(204) = 52
        abReadStatusAssetInformationResponse(205) = 0
        abReadStatusAssetInformationResponse(206) = 55
        ' Indices 207 to 216 are five all-zero registers in a row after the last group. This is
        ' the longest zero stretch in this frame's data.
        abReadStatusAssetInformationResponse(207) = 0
        abReadStatusAssetInformationResponse(208) = 0
        abReadStatusAssetInformationResponse(209) = 0
        abReadStatusAssetInformationResponse(210) = 0
        abReadStatusAssetInformationResponse(211) = 0
        abReadStatusAssetInformationResponse(212) = 0
        abReadStatusAssetInformationResponse(213) = 0
        abReadStatusAssetInformationResponse(214) = 0
        abReadStatusAssetInformationResponse(215) = 0
        abReadStatusAssetInformationResponse(216) = 0
        ' The last two registers are at 217-218 and 219-220, reading 0 × 256 + 1 = 1 and 0 × 256 +
        ' 33 = 33. Index 220 is the last counted byte, because 3 + 218 - 1 = 220.
        abReadStatusAssetInformationResponse(217) = 0
        abReadStatusAssetInformationResponse(218) = 1
        abReadStatusAssetInformationResponse(219) = 0
        abReadStatusAssetInformationResponse(220) = 33
        ' These are the CRC positions for bytes 0 to 220. Unlike the register data, the CRC goes
        ' low byte first.
        abReadStatusAssetInformationResponse(221) = 87
        ' Index 222 is the last element the bound of 222 allows.
        abReadStatusAssetInformationResponse(222) = 112
        Return abReadStatusAssetInformationResponse
    End Function

    ''' <summary>
    ''' Builds a fresh 17-byte function 4 reply from address 1.
    ''' </summary>
    Public Shared Function ReadInputOutputInformationResponse() As Array
        ' The upper bound of 16 gives 17 bytes, which is the count byte of 12 plus 5.
        Dim abReadInputOutputInformationResponse(16) As Byte
        ' Address 1 and function 4 match ReadStatusAssetInformationResponse, but the byte count is
        ' 12. A reader telling the two apart by header alone must look at index 2.
        abReadInputOutputInformationResponse(0) = 1
        abReadInputOutputInformationResponse(1) = 4
        ' This byte count of 12 is six 16-bit registers in indices 3 to 14, each high byte first.
        abReadInputOutputInformationResponse(2) = 12
        ' The register at indices 3 and 4 is 0 × 256 + 0 = 0.
        abReadInputOutputInformationResponse(3) = 0
        abReadInputOutputInformationResponse(4) = 0
        ' Indices 5 and 6 hold 199 and 1. Read high byte first, this register is 199 × 256 + 1 =
        ' 50945; read low byte first, it would be 1 × 256 + 199 = 455. The byte order a reader
        ' uses decides the value it gets.
        abReadInputOutputInformationResponse(5) = 199
        abReadInputOutputInformationResponse(6) = 1
        ' Indices 7 and 8 give 1 × 256 + 0 = 256, and indices 9 and 10 give 0 × 256 + 88 = 88.
        abReadInputOutputInformationResponse(7) = 1
        abReadInputOutputInformationResponse(8) = 0
        abReadInputOutputInformationResponse(9) = 0
        abReadInputOutputInformationResponse(10) = 88
        ' Indices 11 and 12 form a zero register.
        abReadInputOutputInformationResponse(11) = 0
        abReadInputOutputInformationResponse(12) = 0
        ' Indices 13 and 14 give 47 × 256 + 1 = 12033. Index 14 is the last counted byte, because
        ' 3 + 12 - 1 = 14.
        abReadInputOutputInformationResponse(13) = 47
        abReadInputOutputInformationResponse(14) = 1
        ' These are the CRC positions for bytes 0 to 14, low byte first.
        abReadInputOutputInformationResponse(15) = 17
        ' Index 16 is the last element the bound of 16 allows.
        abReadInputOutputInformationResponse(16) = 48
        Return abReadInputOutputInformationResponse
    End Function

    ''' <summary>
    ''' Builds a fresh 189-byte reply from address 1. It uses function 3 (read holding registers)
    ''' rather than the function 4 used by the other register replies, so it only matches a request
    ''' made with function 3.
    ''' </summary>
    Public Shared Function ReadConfigInformationResponse() As Array
        ' The upper bound of 188 gives 189 bytes, which is the count byte of 184 plus 5.
        Dim abReadConfigInformationResponse(188) As Byte
        abReadConfigInformationResponse(0) = 1
        abReadConfigInformationResponse(1) = 3
        ' This byte count of 184 is 92 registers, spanning indices 3 to 186, each high byte first.
        abReadConfigInformationResponse(2) = 184
        ' Register data again starts at index 3 with the high byte first. In this stretch each
        ' register has a zero high byte, so indices 3 and 4 read 0 × 256 + 67 = 67.
        abReadConfigInformationResponse(3) = 0
        abReadConfigInformationResponse(4) = 67
        abReadConfigInformationResponse(5) = 0
        abReadConfigInformationResponse(6) = 85
        abReadConfigInformationResponse(7) = 0
        abReadConfigInformationResponse(8) = 83
        abReadConfigInformationResponse(9) = 0
        ' Indices 9 and 10 are an all-zero register after three non-zero registers. As in
        ' ReadStatusAssetInformationResponse, such zero registers split the data into groups;
        ' later ones sit at 43-44, 77-78, 113-114, 143-144, 151-152 and 165-166.
        abReadConfigInformationResponse(10) = 0
        abReadConfigInformationResponse(11) = 0
        abReadConfigInformationResponse(12) = 67
        abReadConfigInformationResponse(13) = 0
        abReadConfigInformationResponse(14) = 85
        abReadConfigInformationResponse(15) = 0
        abReadConfigInformationResponse(16) = 83
        abReadConfigInformationResponse(17) = 0
        abReadConfigInformationResponse(18) = 84
        abReadConfigInformationResponse(19) = 0
        abReadConfigInformationResponse(20) = 79
        abReadConfigInformationResponse(21) = 0
        abReadConfigInformationResponse(22) = 77
        abReadConfigInformationResponse(23) = 0
        abReadConfigInformationResponse(24) = 69
        abReadConfigInformationResponse(25) = 0
        abReadConfigInformationResponse(26) = 82
        abReadConfigInformationResponse(27) = 0
        abReadConfigInformationResponse(28) = 76
        abReadConfigInformationResponse(29) = 0
        abReadConfigInformationResponse(30) = 79
        abReadConfigInformationResponse(31) = 0
        abReadConfigInformationResponse(32) = 67
        abReadConfigInformationResponse(33) = 0
        abReadConfigInformationResponse(34) = 65
        abReadConfigInformationResponse(35) = 0
        abReadConfigInformationResponse(36) = 84
        abReadConfigInformationResponse(37) = 0
        abReadConfigInformationResponse(38) = 73
        abReadConfigInformationResponse(39) = 0
        abReadConfigInformationResponse(40) = 79
        abReadConfigInformationResponse(41) = 0
        abReadConfigInformationResponse(42) = 78
        abReadConfigInformationResponse(43) = 0
        abReadConfigInformationResponse(44) = 0
        abReadConfigInformationResponse(45) = 0
        abReadConfigInformationResponse(46) = 67
        abReadConfigInformationResponse(47) = 0
        abReadConfigInformationResponse(48) = 85
        abReadConfigInformationResponse(49) = 0
        abReadConfigInformationResponse(50) = 83
        abReadConfigInformationResponse(51) = 0
        abReadConfigInformationResponse(52) = 84
        abReadConfigInformationResponse(53) = 0
        abReadConfigInformationResponse(54) = 79
        abReadConfigInformationResponse(55) = 0
        abReadConfigInformationResponse(56) = 77
        abReadConfigInformationResponse(57) = 0
        abReadConfigInformationResponse(58) = 69
        abReadConfigInformationResponse(59) = 0
        abReadConfigInformationResponse(60) = 82
        abReadConfigInformationResponse(61) = 0
        abReadConfigInformationResponse(62) = 78
        abReadConfigInformationResponse(63) = 0
        abReadConfigInformationResponse(64) = 65
        abReadConfigInformationResponse(65) = 0
        abReadConfigInformationResponse(66) = 77
        abReadConfigInformationResponse(67) = 0
        abReadConfigInformationResponse(68) = 69
        abReadConfigInformationResponse(69) = 0
        abReadConfigInformationResponse(70) = 45
        abReadConfigInformationResponse(71) = 0
        abReadConfigInformationResponse(72) = 88
        abReadConfigInformationResponse(73) = 0
        abReadConfigInformationResponse(74) = 88
        abReadConfigInformationResponse(75) = 0
        abReadConfigInformationResponse(76) = 88
        abReadConfigInformationResponse(77) = 0
        abReadConfigInformationResponse(78) = 0
        abReadConfigInformationResponse(79) = 0
        abReadConfigInformationResponse(80) = 90
        abReadConfigInformationResponse(81) = 0
        abReadConfigInformationResponse(82) = 80
        abReadConfigInformationResponse(83) = 0
        abReadConfigInformationResponse(84) = 50
        abReadConfigInformationResponse(85) = 0
        abReadConfigInformationResponse(86) = 51
        abReadConfigInformationResponse(87) = 0
        abReadConfigInformationResponse(88) = 54
        abReadConfigInformationResponse(89) = 0
        abReadConfigInformationResponse(90) = 75
        abReadConfigInformationResponse(91) = 0
        abReadConfigInformationResponse(92) = 67
        abReadConfigInformationResponse(93) = 0
        abReadConfigInformationResponse(94) = 69
        abReadConfigInformationResponse(95) = 0
        abReadConfigInformationResponse(96) = 45
        abReadConfigInformationResponse(97) = 0
        abReadConfigInformationResponse(98) = 84
        abReadConfigInformationResponse(99) = 0
        abReadConfigInformationResponse(100) = 69
        abReadConfigInformationResponse(101) = 0
        abReadConfigInformationResponse(102) = 53
        abReadConfigInformationResponse(103) = 0
        abReadConfigInformationResponse(104) = 45
        abReadConfigInformationResponse(105) = 0
        abReadConfigInformationResponse(106) = 50
        abReadConfigInformationResponse(107) = 0
        abReadConfigInformationResponse(108) = 53
        abReadConfigInformationResponse(109) = 0
        abReadConfigInformationResponse(110) = 49
        abReadConfigInformationResponse(111) = 0
        abReadConfigInformationResponse(112) = 32
        abReadConfigInformationResponse(113) = 0
        abReadConfigInformationResponse(114) = 0
        abReadConfigInformationResponse(115) = 0
        abReadConfigInformationResponse(116) = 49
        abReadConfigInformationResponse(117) = 0
        abReadConfigInformationResponse(118) = 52
        abReadConfigInformationResponse(119) = 0
        abReadConfigInformationResponse(120) = 72
        abReadConfigInformationResponse(121) = 0
        abReadConfigInformationResponse(122) = 67
        abReadConfigInformationResponse(123) = 0
        abReadConfigInformationResponse(124) = 50
        abReadConfigInformationResponse(125) = 0
        abReadConfigInformationResponse(126) = 56
        abReadConfigInformationResponse(127) = 0
        abReadConfigInformationResponse(128) = 50
        abReadConfigInformationResponse(129) = 0
        abReadConfigInformationResponse(130) = 50
        abReadConfigInformationResponse(131) = 0
        abReadConfigInformationResponse(132) = 68
        ' Indices 133 to 138 are three zero registers in a row, the longest zero stretch in this
        ' frame's data.
        abReadConfigInformationResponse(133) = 0
        abReadConfigInformationResponse(134) = 0
        abReadConfigInformationResponse(135) = 0
        abReadConfigInformationResponse(136) = 0
        abReadConfigInformationResponse(137) = 0
        abReadConfigInformationResponse(138) = 0
        abReadConfigInformationResponse(139) = 0
        abReadConfigInformationResponse(140) = 65
        abReadConfigInformationResponse(141) = 0
        abReadConfigInformationResponse(142) = 80
        abReadConfigInformationResponse(143) = 0
        abReadConfigInformationResponse(144) = 0
        abReadConfigInformationResponse(145) = 0
        abReadConfigInformationResponse(146) = 84
        abReadConfigInformationResponse(147) = 0
        abReadConfigInformationResponse(148) = 69
        abReadConfigInformationResponse(149) = 0
        abReadConfigInformationResponse(150) = 77
        abReadConfigInformationResponse(151) = 0
        abReadConfigInformationResponse(152) = 0
        abReadConfigInformationResponse(153) = 0
        abReadConfigInformationResponse(154) = 82
        abReadConfigInformationResponse(155) = 0
        abReadConfigInformationResponse(156) = 69
        abReadConfigInformationResponse(157) = 0
        abReadConfigInformationResponse(158) = 70
        abReadConfigInformationResponse(159) = 0
        abReadConfigInformationResponse(160) = 82
        abReadConfigInformationResponse(161) = 0
        abReadConfigInformationResponse(162) = 73
        abReadConfigInformationResponse(163) = 0
        abReadConfigInformationResponse(164) = 71
        abReadConfigInformationResponse(165) = 0
        abReadConfigInformationResponse(166) = 0
        ' From the register at 167 and 168 to the end, every register is non-zero, reading 15, 3,
        ' 140, 110, 10, 20, 140, 110, 20 and 48, each in its low byte. The pair 140, 110 appears
        ' twice, at 171-174 and at 179-182.
        abReadConfigInformationResponse(167) = 0
        abReadConfigInformationResponse(168) = 15
        abReadConfigInformationResponse(169) = 0
        abReadConfigInformationResponse(170) = 3
        abReadConfigInformationResponse(171) = 0
        abReadConfigInformationResponse(172) = 140
        abReadConfigInformationResponse(173) = 0
        abReadConfigInformationResponse(174) = 110
        abReadConfigInformationResponse(175) = 0
        abReadConfigInformationResponse(176) = 10
        abReadConfigInformationResponse(177) = 0
        abReadConfigInformationResponse(178) = 20
        abReadConfigInformationResponse(179) = 0
        abReadConfigInformationResponse(180) = 140
        abReadConfigInformationResponse(181) = 0
        abReadConfigInformationResponse(182) = 110
        abReadConfigInformationResponse(183) = 0
        abReadConfigInformationResponse(184) = 20
        abReadConfigInformationResponse(185) = 0
        ' Index 186 is the last counted byte, because 3 + 184 - 1 = 186.
        abReadConfigInformationResponse(186) = 48
        ' These are the CRC positions for bytes 0 to 186, low byte first.
        abReadConfigInformationResponse(187) = 189
        ' Index 188 is the last element the bound of 188 allows.
        abReadConfigInformationResponse(188) = 184
        Return abReadConfigInformationResponse
    End Function

    ''' <summary>
    ''' Builds a fresh 125-byte function 4 reply from address 1. It is one of three canned history
    ''' replies.
    ''' </summary>
    Public Shared Function History1() As Array
        ' The upper bound of 124 gives 125 bytes, which is the count byte of 120 plus 5.
        Dim abHistory1(124) As Byte
        ' Address 1 and function 4 again. The three History methods share this header and differ
        ' in their byte counts, 120, 180 and 126, so a reader can tell them apart only from index
        ' 2 on.
        abHistory1(0) = 1
        abHistory1(1) = 4
        ' This byte count of 120 is 60 registers, spanning indices 3 to 122.
        abHistory1(2) = 120
        ' The register at indices 3 and 4 reads 0 × 256 + 14 = 14.
        abHistory1(3) = 0
        abHistory1(4) = 14 'Index
        ' From index 5, nine groups of three registers follow, starting at 5, 11, 17, 23, 29, 35,
        ' 41, 47 and 53, each six bytes long. In each group the first register is 0, and the
        ' second is the pair 22, 230, which reads 22 × 256 + 230 = 5862 high byte first.
        abHistory1(5) = 0
        abHistory1(6) = 0
        abHistory1(7) = 22 'Year=14/04/2022
        abHistory1(8) = 230
        abHistory1(9) = 0
        abHistory1(10) = 7
        abHistory1(11) = 0
        abHistory1(12) = 0
        abHistory1(13) = 22
        abHistory1(14) = 230
        abHistory1(15) = 0
        abHistory1(16) = 7
        abHistory1(17) = 0
        abHistory1(18) = 0
        abHistory1(19) = 22
        abHistory1(20) = 230
        abHistory1(21) = 0
        abHistory1(22) = 7
        abHistory1(23) = 0
        abHistory1(24) = 0
        abHistory1(25) = 22
        abHistory1(26) = 230
        abHistory1(27) = 0
        abHistory1(28) = 7
        abHistory1(29) = 0
        abHistory1(30) = 0
        abHistory1(31) = 22
        abHistory1(32) = 230
        abHistory1(33) = 0
        abHistory1(34) = 7
        abHistory1(35) = 0
        abHistory1(36) = 0
        abHistory1(37) = 22
        abHistory1(38) = 230
        abHistory1(39) = 0
        abHistory1(40) = 7
        abHistory1(41) = 0
        abHistory1(42) = 0
        abHistory1(43) = 22
        abHistory1(44) = 230
        abHistory1(45) = 0
        ' The third register of each group is 7 in the first six groups and 10 in the seventh and
        ' eighth, whose low bytes sit at indices 46 and 52.
        abHistory1(46) = 10
        abHistory1(47) = 0
        abHistory1(48) = 0
        abHistory1(49) = 22
        abHistory1(50) = 230
        abHistory1(51) = 0
        abHistory1(52) = 10
        abHistory1(53) = 0
        abHistory1(54) = 0
        abHistory1(55) = 22
        abHistory1(56) = 230
        abHistory1(57) = 0
        ' The ninth group, at indices 53 to 58, ends with a zero register instead of 7 or 10. Its
        ' 22, 230 pair at 55 and 56 is the last one in the frame.
        abHistory1(58) = 0
        ' Indices 59 to 80 are eleven all-zero registers.
        abHistory1(59) = 0
        abHistory1(60) = 0
        abHistory1(61) = 0
        abHistory1(62) = 0
        abHistory1(63) = 0
        abHistory1(64) = 0
        abHistory1(65) = 0
        abHistory1(66) = 0
        abHistory1(67) = 0
        abHistory1(68) = 0
        abHistory1(69) = 0
        abHistory1(70) = 0
        abHistory1(71) = 0
        abHistory1(72) = 0
        abHistory1(73) = 0
        abHistory1(74) = 0
        abHistory1(75) = 0
        abHistory1(76) = 0
        abHistory1(77) = 0
        abHistory1(78) = 0
        abHistory1(79) = 0
        abHistory1(80) = 0
        ' Indices 81 and 82 hold 197 and 109, giving 197 × 256 + 109 = 50541. The next register,
        ' 83 and 84, reads 0 × 256 + 197 = 197, so 197 appears once as a high byte and once as a
        ' low byte.
        abHistory1(81) = 197
        abHistory1(82) = 109
        abHistory1(83) = 0
        abHistory1(84) = 197
        abHistory1(85) = 0
        abHistory1(86) = 0
        abHistory1(87) = 0
        abHistory1(88) = 0
        abHistory1(89) = 0
        abHistory1(90) = 0
        abHistory1(91) = 0
        abHistory1(92) = 0
        abHistory1(93) = 0
        abHistory1(94) = 0
        abHistory1(95) = 0
        abHistory1(96) = 0
        abHistory1(97) = 0
        abHistory1(98) = 0
        abHistory1(99) = 0
        abHistory1(100) = 0
        ' Indices 101 and 102 hold 4 and 5, which read high byte first is 4 × 256 + 5 = 1029. The
        ' eight registers between, indices 85 to 100, are zero.
        abHistory1(101) = 4
        abHistory1(102) = 5
        abHistory1(103) = 0
        abHistory1(104) = 0
        abHistory1(105) = 0
        abHistory1(106) = 0
        abHistory1(107) = 0
        abHistory1(108) = 0
        abHistory1(109) = 0
        abHistory1(110) = 0
        abHistory1(111) = 0
        abHistory1(112) = 0
        abHistory1(113) = 0
        abHistory1(114) = 0
        abHistory1(115) = 0
        abHistory1(116) = 0
        abHistory1(117) = 0
        abHistory1(118) = 0
        abHistory1(119) = 0
        abHistory1(120) = 0
        abHistory1(121) = 0
        ' Index 122 is the last counted byte, because 3 + 120 - 1 = 122. With index 121 it forms
        ' the register 0 × 256 + 56 = 56, and indices 103 to 120 before it are zero.
        abHistory1(122) = 56
        ' These are the CRC positions for bytes 0 to 122, low byte first.
        abHistory1(123) = 97
        ' Index 124 is the last element the bound of 124 allows.
        abHistory1(124) = 134
        Return abHistory1
    End Function

    ''' <summary>
    ''' Builds a fresh 185-byte function 4 reply from address 1. It is the second canned history
    ''' reply, and all of it is zero except index 128.
    ''' </summary>
    Public Shared Function History2() As Array
        ' The upper bound of 184 gives 185 bytes, which is the count byte of 180 plus 5.
        Dim abHistory2(184) As Byte
        ' Of the 180 data bytes, only indices 128 and 182 are non-zero.
        abHistory2(0) = 1
        abHistory2(1) = 4
        ' This byte count of 180 is 90 registers, spanning indices 3 to 182. That is within the
        ' 250-byte limit for one read.
        abHistory2(2) = 180
        ' Indices 3 to 127 are all zero, 125 bytes, so every register before the pair at 127 and
        ' 128 reads 0.
        abHistory2(3) = 0
        abHistory2(4) = 0
        abHistory2(5) = 0
        abHistory2(6) = 0
        abHistory2(7) = 0
        abHistory2(8) = 0
        abHistory2(9) = 0
        abHistory2(10) = 0
        abHistory2(11) = 0
        abHistory2(12) = 0
        abHistory2(13) = 0
        abHistory2(14) = 0
        abHistory2(15) = 0
        abHistory2(16) = 0
        abHistory2(17) = 0
        abHistory2(18) = 0
        abHistory2(19) = 0
        abHistory2(20) = 0
        abHistory2(21) = 0
        abHistory2(22) = 0
        abHistory2(23) = 0
        abHistory2(24) = 0
        abHistory2(25) = 0
        abHistory2(26) = 0
        abHistory2(27) = 0
        abHistory2(28) = 0
        abHistory2(29) = 0
        abHistory2(30) = 0
        abHistory2(31) = 0
        abHistory2(32) = 0
        abHistory2(33) = 0
        abHistory2(34) = 0
        abHistory2(35) = 0
        abHistory2(36) = 0
        abHistory2(37) = 0
        abHistory2(38) = 0
        abHistory2(39) = 0
        abHistory2(40) = 0
        abHistory2(41) = 0
        abHistory2(42) = 0
        abHistory2(43) = 0
        abHistory2(44) = 0
        abHistory2(45) = 0
        abHistory2(46) = 0
        abHistory2(47) = 0
        abHistory2(48) = 0
        abHistory2(49) = 0
        abHistory2(50) = 0
        abHistory2(51) = 0
        abHistory2(52) = 0
        abHistory2(53) = 0
        abHistory2(54) = 0
        abHistory2(55) = 0
        abHistory2(56) = 0
        abHistory2(57) = 0
        abHistory2(58) = 0
        abHistory2(59) = 0
        abHistory2(60) = 0
        abHistory2(61) = 0
        abHistory2(62) = 0
        abHistory2(63) = 0
        abHistory2(64) = 0
        abHistory2(65) = 0
        abHistory2(66) = 0
        abHistory2(67) = 0
        abHistory2(68) = 0
        abHistory2(69) = 0
        abHistory2(70) = 0
        abHistory2(71) = 0
        abHistory2(72) = 0
        abHistory2(73) = 0
        abHistory2(74) = 0
        abHistory2(75) = 0
        abHistory2(76) = 0
        abHistory2(77) = 0
        abHistory2(78) = 0
        abHistory2(79) = 0
        abHistory2(80) = 0
        abHistory2(81) = 0
        abHistory2(82) = 0
        abHistory2(83) = 0
        abHistory2(84) = 0
        abHistory2(85) = 0
        abHistory2(86) = 0
        abHistory2(87) = 0
        abHistory2(88) = 0
        abHistory2(89) = 0
        abHistory2(90) = 0
        abHistory2(91) = 0
        abHistory2(92) = 0
        abHistory2(93) = 0
        abHistory2(94) = 0
        abHistory2(95) = 0
        abHistory2(96) = 0
        abHistory2(97) = 0
        abHistory2(98) = 0
        abHistory2(99) = 0
        abHistory2(100) = 0
        abHistory2(101) = 0
        abHistory2(102) = 0
        abHistory2(103) = 0
        abHistory2(104) = 0
        abHistory2(105) = 0
        abHistory2(106) = 0
        abHistory2(107) = 0
        abHistory2(108) = 0
        abHistory2(109) = 0
        abHistory2(110) = 0
        abHistory2(111) = 0
        abHistory2(112) = 0
        abHistory2(113) = 0
        abHistory2(114) = 0
        abHistory2(115) = 0
        abHistory2(116) = 0
        abHistory2(117) = 0
        abHistory2(118) = 0
        abHistory2(119) = 0
        abHistory2(120) = 0
        abHistory2(121) = 0
        abHistory2(122) = 0
        abHistory2(123) = 0
        abHistory2(124) = 0
        abHistory2(125) = 0
        abHistory2(126) = 0
        abHistory2(127) = 0
        ' Index 128 is the low byte of the register at 127 and 128, so that register reads 0 × 256
        ' + 6 = 6. Counting the register at 3 and 4 as number 0, it is register (127 - 3) / 2 =
        ' 62.
        abHistory2(128) = 6
        abHistory2(129) = 0
        abHistory2(130) = 0
        abHistory2(131) = 0
        abHistory2(132) = 0
        abHistory2(133) = 0
        abHistory2(134) = 0
        abHistory2(135) = 0
        abHistory2(136) = 0
        abHistory2(137) = 0
        abHistory2(138) = 0
        abHistory2(139) = 0
        abHistory2(140) = 0
        abHistory2(141) = 0
        abHistory2(142) = 0
        abHistory2(143) = 0
        abHistory2(144) = 0
        abHistory2(145) = 0
        abHistory2(146) = 0
        abHistory2(147) = 0
        abHistory2(148) = 0
        abHistory2(149) = 0
        abHistory2(150) = 0
        abHistory2(151) = 0
        abHistory2(152) = 0
        abHistory2(153) = 0
        abHistory2(154) = 0
        abHistory2(155) = 0
        abHistory2(156) = 0
        abHistory2(157) = 0
        abHistory2(158) = 0
        abHistory2(159) = 0
        abHistory2(160) = 0
        abHistory2(161) = 0
        abHistory2(162) = 0
        abHistory2(163) = 0
        abHistory2(164) = 0
        abHistory2(165) = 0
        abHistory2(166) = 0
        abHistory2(167) = 0
        abHistory2(168) = 0
        abHistory2(169) = 0
        abHistory2(170) = 0
        abHistory2(171) = 0
        abHistory2(172) = 0
        abHistory2(173) = 0
        abHistory2(174) = 0
        abHistory2(175) = 0
        abHistory2(176) = 0
        abHistory2(177) = 0
        abHistory2(178) = 0
        abHistory2(179) = 0
        abHistory2(180) = 0
        abHistory2(181) = 0
        ' Index 182 is the last counted byte, because 3 + 180 - 1 = 182. It is the low byte of the
        ' last register, number (181 - 3) / 2 = 89, which therefore reads 2, and registers 63 to
        ' 88 before it are zero.
        abHistory2(182) = 2
        ' These are the CRC positions for bytes 0 to 182, low byte first.
        abHistory2(183) = 150
        ' Index 184 is the last element the bound of 184 allows.
        abHistory2(184) = 117
        Return abHistory2
    End Function

    ''' <summary>
    ''' Builds a fresh 131-byte function 4 reply from address 1. It is the third canned history
    ''' reply, and all of it is zero except index 74.
    ''' </summary>
    Public Shared Function History3() As Array
        ' The upper bound of 130 gives 131 bytes, which is the count byte of 126 plus 5.
        Dim abHistory3(130) As Byte
        ' Of the 126 data bytes, only index 74 is non-zero.
        abHistory3(0) = 1
        abHistory3(1) = 4
        ' This byte count of 126 is 63 registers, spanning indices 3 to 128.
        abHistory3(2) = 126
        ' Indices 3 to 73 are all zero, 71 bytes.
        abHistory3(3) = 0
        abHistory3(4) = 0
        abHistory3(5) = 0
        abHistory3(6) = 0
        abHistory3(7) = 0
        abHistory3(8) = 0
        abHistory3(9) = 0
        abHistory3(10) = 0
        abHistory3(11) = 0
        abHistory3(12) = 0
        abHistory3(13) = 0
        abHistory3(14) = 0
        abHistory3(15) = 0
        abHistory3(16) = 0
        abHistory3(17) = 0
        abHistory3(18) = 0
        abHistory3(19) = 0
        abHistory3(20) = 0
        abHistory3(21) = 0
        abHistory3(22) = 0
        abHistory3(23) = 0
        abHistory3(24) = 0
        abHistory3(25) = 0
        abHistory3(26) = 0
        abHistory3(27) = 0
        abHistory3(28) = 0
        abHistory3(29) = 0
        abHistory3(30) = 0
        abHistory3(31) = 0
        abHistory3(32) = 0
        abHistory3(33) = 0
        abHistory3(34) = 0
        abHistory3(35) = 0
        abHistory3(36) = 0
        abHistory3(37) = 0
        abHistory3(38) = 0
        abHistory3(39) = 0
        abHistory3(40) = 0
        abHistory3(41) = 0
        abHistory3(42) = 0
        abHistory3(43) = 0
        abHistory3(44) = 0
        abHistory3(45) = 0
        abHistory3(46) = 0
        abHistory3(47) = 0
        abHistory3(48) = 0
        abHistory3(49) = 0
        abHistory3(50) = 0
        abHistory3(51) = 0
        abHistory3(52) = 0
        abHistory3(53) = 0
        abHistory3(54) = 0
        abHistory3(55) = 0
        abHistory3(56) = 0
        abHistory3(57) = 0
        abHistory3(58) = 0
        abHistory3(59) = 0
        abHistory3(60) = 0
        abHistory3(61) = 0
        abHistory3(62) = 0
        abHistory3(63) = 0
        abHistory3(64) = 0
        abHistory3(65) = 0
        abHistory3(66) = 0
        abHistory3(67) = 0
        abHistory3(68) = 0
        abHistory3(69) = 0
        abHistory3(70) = 0
        abHistory3(71) = 0
        abHistory3(72) = 0
        abHistory3(73) = 0
        ' Index 74 is the low byte of the register at 73 and 74, so that register reads 1.
        ' Counting from 0 at indices 3 and 4, it is register (73 - 3) / 2 = 35.
        abHistory3(74) = 1
        abHistory3(75) = 0
        abHistory3(76) = 0
        abHistory3(77) = 0
        abHistory3(78) = 0
        abHistory3(79) = 0
        abHistory3(80) = 0
        abHistory3(81) = 0
        abHistory3(82) = 0
        abHistory3(83) = 0
        abHistory3(84) = 0
        abHistory3(85) = 0
        abHistory3(86) = 0
        abHistory3(87) = 0
        abHistory3(88) = 0
        abHistory3(89) = 0
        abHistory3(90) = 0
        abHistory3(91) = 0
        abHistory3(92) = 0
        abHistory3(93) = 0
        abHistory3(94) = 0
        abHistory3(95) = 0
        abHistory3(96) = 0
        abHistory3(97) = 0
        abHistory3(98) = 0
        abHistory3(99) = 0
        abHistory3(100) = 0
        abHistory3(101) = 0
        abHistory3(102) = 0
        abHistory3(103) = 0
        abHistory3(104) = 0
        abHistory3(105) = 0
        abHistory3(106) = 0
        abHistory3(107) = 0
        abHistory3(108) = 0
        abHistory3(109) = 0
        abHistory3(110) = 0
        abHistory3(111) = 0
        abHistory3(112) = 0
        abHistory3(113) = 0
        abHistory3(114) = 0
        abHistory3(115) = 0
        abHistory3(116) = 0
        abHistory3(117) = 0
        abHistory3(118) = 0
        abHistory3(119) = 0
        abHistory3(120) = 0
        abHistory3(121) = 0
        abHistory3(122) = 0
        abHistory3(123) = 0
        abHistory3(124) = 0
        abHistory3(125) = 0
        abHistory3(126) = 0
        abHistory3(127) = 0
        ' Index 128 is the last counted byte, because 3 + 126 - 1 = 128. Indices 75 to 128 are all
        ' zero.
        abHistory3(128) = 0
        ' These are the CRC positions for bytes 0 to 128, low byte first.
        abHistory3(129) = 238
        ' Index 130 is the last element the bound of 130 allows.
        abHistory3(130) = 44
        ' The value goes back as System.Array, like every method here. Each call allocates and
        ' fills a new array, so nothing is shared between calls.
        Return abHistory3
    End Function

End Class
