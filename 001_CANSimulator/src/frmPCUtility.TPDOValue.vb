' Packs mapped values from per-device tables into the data bytes of an outgoing CAN frame and
' derives the raw analog and digital input values placed in it. setTPDOValue walks the mapping
' entries for one TPDO_No in order, resolves each entry to a value from a block of OD4Mfg, and
' appends that value's low bits to an 8-byte buffer at a running bit position. Analog entries go
' through getAnalogRawInput, which applies the configured type, scale, offset and endianness.
' Digit-string entries go through getDigitalInput, which builds a bit pattern from DigitalInput_g.
' When the loop ends, the frame length and the filled bytes are written into TxCANOpen_g for that
' TPDO_No.
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the payload for one TPDO_No of one device. OD4TPDOMapping rows are grouped 11 per
    ''' TPDO_No: the row at 11 * TPDO_No holds the entry count, and the rows after it hold one
    ''' packed mapping word each. Fields are packed least significant bit first with no padding, so
    ''' each field starts exactly where the previous one ended.
    ''' </summary>
    Private Sub setTPDOValue(ByVal DeviceNo As Integer, ByVal TPDO_No As Integer)
        Dim i, j As Integer
        Dim ByteLen, maskbyte As UInt32
        ' The entry count is used as the upper bound of the loop below. A count of 0 skips the
        ' loop, and the stored frame length is then 0.
        Dim MapPos As Integer = OD4TPDOMapping(DeviceNo, 11 * TPDO_No).Value4Integer
        Dim inByte As Byte = 0
        Dim byteOffset As Byte = 0
        Dim msoIndexTmp As UInt16
        Dim msoSubIndexTmp, msoLengthTmp As Byte
        ' Running total of bits already packed. byteOffset and inByte are always recomputed from
        ' it, as its byte index and its bit position within that byte.
        Dim TotalBitLen As Byte = 0
        ' Starts all zero, so a partly filled byte only holds bits from earlier fields.
        Dim CanDataByte(7) As Byte
        Dim CurrentPDOSize As Byte = 0
        Dim byteAry() As Byte

        For i = 1 To MapPos
            ' Each mapping word packs three fields: bits 31..16 select the object, 15..8 the
            ' subindex, and 7..0 the length in bits. For example, &H12340210 gives index &H1234,
            ' subindex 2 and length 16.
            ByteLen = OD4TPDOMapping(DeviceNo, 11 * TPDO_No + i).Value4Integer
            msoIndexTmp = ByteLen >> 16
            msoSubIndexTmp = (ByteLen >> 8) And &HFF
            msoLengthTmp = ByteLen And &HFF
            ' OD4Mfg is split into blocks that start at rows 0, 33, 66, 83 and 94. Each block's
            ' first row carries the index that is matched here, and subindex s reads row base + s.
            ' If the index matches no block, the entry is skipped and adds no bits.
            If msoIndexTmp = OD4Mfg(DeviceNo, 0).Index Then
                ' Subindexes above the block's limit are ignored, and the entry adds no bits.
                If msoSubIndexTmp <= 32 Then
                    ByteLen = OD4Mfg(DeviceNo, 0 + msoSubIndexTmp).Value4Integer
                    ' Keeps only the mapped number of bits. For length 12 the mask is 2^12 - 1 =
                    ' 4095 (&HFFF), and for length 32 it is 4294967295, which still fits a UInt32.
                    maskbyte = 2 ^ msoLengthTmp - 1
                    ByteLen = ByteLen And maskbyte
                    ' The branch is chosen by how many bytes the field touches when it starts at
                    ' bit inByte. For example, inByte = 3 with length 10 gives 13, so it takes the
                    ' 2-byte case.
                    If (msoLengthTmp + inByte) <= 8 Then             '1Byte
                        ' The first byte is added to, not overwritten, because its low inByte bits
                        ' already hold the previous field. The masked and shifted value only fills
                        ' the bits above them, so the addition acts like a bitwise Or.
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 16 Then             '2Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        ' Later bytes are written fresh and get the bits that did not fit in the
                        ' first byte. With inByte = 3 and length 10, the value's bits 5..9 land in
                        ' bits 0..4 here.
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 24 Then             '3Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 32 Then             '4Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 40 Then             '5Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                        CanDataByte(byteOffset + 4) = (ByteLen >> (32 - inByte)) And &HFF
                    End If
                    ' Advances the bit position. After 3 bits and a 10-bit field, TotalBitLen is
                    ' 13, byteOffset is 1, inByte is 5, and the frame size is 2, because a partly
                    ' used byte still counts.
                    TotalBitLen += msoLengthTmp
                    byteOffset = TotalBitLen \ 8
                    inByte = TotalBitLen Mod 8
                    If inByte Then
                        CurrentPDOSize = byteOffset + 1
                    Else
                        CurrentPDOSize = byteOffset
                    End If
                End If
            ElseIf msoIndexTmp = OD4Mfg(DeviceNo, 33).Index Then
                If msoSubIndexTmp <= 32 Then
                    ReDim byteAry(3)
                    ' Takes the bytes of the stored Single, not a converted integer, so the field
                    ' carries the floating-point bit pattern.
                    byteAry = BitConverter.GetBytes(OD4Mfg(DeviceNo, 33 + msoSubIndexTmp).Value4Single)
                    ' Rebuilds the four bytes with byteAry(0) as the lowest byte. This gives the
                    ' same 32-bit pattern as the Single when BitConverter uses little-endian
                    ' machine order.
                    ByteLen = byteAry(3)
                    ByteLen = (ByteLen << 8) + byteAry(2)
                    ByteLen = (ByteLen << 8) + byteAry(1)
                    ByteLen = (ByteLen << 8) + byteAry(0)
                    maskbyte = 2 ^ msoLengthTmp - 1
                    ByteLen = ByteLen And maskbyte
                    If (msoLengthTmp + inByte) <= 8 Then             '1Byte
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 16 Then             '2Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 24 Then             '3Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 32 Then             '4Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 40 Then             '5Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                        CanDataByte(byteOffset + 4) = (ByteLen >> (32 - inByte)) And &HFF
                    End If
                    TotalBitLen += msoLengthTmp
                    byteOffset = TotalBitLen \ 8
                    inByte = TotalBitLen Mod 8
                    If inByte Then
                        CurrentPDOSize = byteOffset + 1
                    Else
                        CurrentPDOSize = byteOffset
                    End If
                End If
            ElseIf msoIndexTmp = OD4Mfg(DeviceNo, 66).Index Then
                ' This block accepts subindexes up to 16 only, and otherwise packs the same way as
                ' the integer block at row 0.
                If msoSubIndexTmp <= 16 Then
                    ByteLen = OD4Mfg(DeviceNo, 66 + msoSubIndexTmp).Value4Integer
                    maskbyte = 2 ^ msoLengthTmp - 1
                    ByteLen = ByteLen And maskbyte
                    If (msoLengthTmp + inByte) <= 8 Then             '1Byte
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 16 Then             '2Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 24 Then             '3Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 32 Then             '4Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 40 Then             '5Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                        CanDataByte(byteOffset + 4) = (ByteLen >> (32 - inByte)) And &HFF
                    End If
                    TotalBitLen += msoLengthTmp
                    byteOffset = TotalBitLen \ 8
                    inByte = TotalBitLen Mod 8
                    If inByte Then
                        CurrentPDOSize = byteOffset + 1
                    Else
                        CurrentPDOSize = byteOffset
                    End If
                End If
            ElseIf msoIndexTmp = OD4Mfg(DeviceNo, 83).Index Then
                ' Subindex 0 of this block packs the stored integer itself. Subindexes 1 to 10
                ' each describe one digital source.
                If msoSubIndexTmp <= 10 Then
                    If msoSubIndexTmp Then
                        ' Type 0 treats the stored integer as one input number and packs 1 or 0
                        ' from its state. No mask is needed because the value is a single bit.
                        If OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Type = 0 Then
                            ByteLen = IIf(DigitalInput_g(DeviceNo, OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Value4Integer), 1, 0)
                        Else
                            ' Other types use a string. An empty string or "U" packs 0, and any
                            ' other string is turned into a bit pattern by getDigitalInput and
                            ' then cut to the mapped length.
                            If OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Value4String = "" Or OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Value4String = "U" Then
                                ByteLen = 0
                            Else
                                ByteLen = getDigitalInput(DeviceNo, OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Value4String)
                                maskbyte = 2 ^ msoLengthTmp - 1
                                ByteLen = ByteLen And maskbyte
                            End If
                        End If
                    Else
                        ByteLen = OD4Mfg(DeviceNo, 83 + msoSubIndexTmp).Value4Integer '32Bit Input
                        maskbyte = 2 ^ msoLengthTmp - 1
                        ByteLen = ByteLen And maskbyte
                    End If
                    If (msoLengthTmp + inByte) <= 8 Then             '1Byte
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 16 Then             '2Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 24 Then             '3Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 32 Then             '4Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 40 Then             '5Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                        CanDataByte(byteOffset + 4) = (ByteLen >> (32 - inByte)) And &HFF
                    End If
                    TotalBitLen += msoLengthTmp
                    byteOffset = TotalBitLen \ 8
                    inByte = TotalBitLen Mod 8
                    If inByte Then
                        CurrentPDOSize = byteOffset + 1
                    Else
                        CurrentPDOSize = byteOffset
                    End If
                End If
            ElseIf msoIndexTmp = OD4Mfg(DeviceNo, 94).Index Then
                ' Rows 95 to 126 name an analog input number whose scaled raw value is packed. Row
                ' 94 itself packs its stored integer unchanged.
                If msoSubIndexTmp <= 32 Then
                    If msoSubIndexTmp > 0 Then
                        ByteLen = getAnalogRawInput(DeviceNo, OD4Mfg(DeviceNo, 94 + msoSubIndexTmp).Value4Integer)
                    Else
                        ByteLen = OD4Mfg(DeviceNo, 94 + msoSubIndexTmp).Value4Integer
                    End If
                    maskbyte = 2 ^ msoLengthTmp - 1
                    ByteLen = ByteLen And maskbyte

                    If (msoLengthTmp + inByte) <= 8 Then             '1Byte
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 16 Then             '2Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 24 Then             '3Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 32 Then            '4Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                    ElseIf (msoLengthTmp + inByte) <= 40 Then             '5Bytes
                        CanDataByte(byteOffset) += (ByteLen << inByte) And &HFF
                        CanDataByte(byteOffset + 1) = (ByteLen >> (8 - inByte)) And &HFF
                        CanDataByte(byteOffset + 2) = (ByteLen >> (16 - inByte)) And &HFF
                        CanDataByte(byteOffset + 3) = (ByteLen >> (24 - inByte)) And &HFF
                        CanDataByte(byteOffset + 4) = (ByteLen >> (32 - inByte)) And &HFF
                    End If
                    inByte += msoLengthTmp
                    TotalBitLen += msoLengthTmp
                    byteOffset = TotalBitLen \ 8
                    inByte = TotalBitLen Mod 8
                    If inByte Then
                        CurrentPDOSize = byteOffset + 1
                    Else
                        CurrentPDOSize = byteOffset
                    End If
                End If
            End If
        Next
        ' Element 2 of the frame slot holds the data length, and the data bytes start at element
        ' 3. The slot for this TPDO_No is at TPDO_No + 3.
        TxCANOpen_g(DeviceNo)(TPDO_No + 3)(2) = CurrentPDOSize
        If CurrentPDOSize > 0 Then
            ' Only the bytes covered by the packed bits are copied. Elements past the new length
            ' keep whatever they held before.
            For j = 0 To CurrentPDOSize - 1
                TxCANOpen_g(DeviceNo)(TPDO_No + 3)(3 + j) = CanDataByte(j)
            Next
        End If
    End Sub

    ''' <summary>
    ''' Turns the current engineering value of analog input AnalogNo into the raw integer a device
    ''' would send, following the configured type, scale, offset and byte order. If the type matches
    ''' no case, the function returns its default of 0.
    ''' </summary>
    Private Function getAnalogRawInput(ByVal DeviceNo As Integer, ByVal AnalogNo As Integer) As UInt32
        Dim analogValue As Single
        Dim data() As Byte
        Dim rawInputInt As Long
        Dim rawInputIntU32 As UInt32
        ReDim data(3)

        analogValue = AnalogInput_g(DeviceNo, AnalogNo)
        ' Types 0 to 6 are used here: 0 is the raw Single bits; 1 to 3 are value/scale as 32, 16
        ' or 8 bits; 4 to 6 are value/scale + offset at the same widths.
        Select Case ConFigDevice.AnalogInputType(AnalogNo)
            Case 0 '32Bit float value
                ' BitConverter returns the Single's bytes in machine order.
                data = BitConverter.GetBytes(analogValue)
                If ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little
                    ' Little order puts data(0) in the lowest byte, which rebuilds the Single's
                    ' bit pattern on a little-endian machine.
                    getAnalogRawInput = data(0)
                    getAnalogRawInput = getAnalogRawInput Or (CUInt(data(1)) << 8)
                    getAnalogRawInput = getAnalogRawInput Or (CUInt(data(2)) << 16)
                    getAnalogRawInput = getAnalogRawInput Or (CUInt(data(3)) << 24)
                Else                                   'big
                    ' Big order shifts data(0) up to the highest byte, so the four bytes come out
                    ' reversed compared with the little case.
                    getAnalogRawInput = data(0)
                    getAnalogRawInput = (getAnalogRawInput << 8) Or data(1)
                    getAnalogRawInput = (getAnalogRawInput << 8) Or data(2)
                    getAnalogRawInput = (getAnalogRawInput << 8) Or data(3)
                End If
            Case 1 '32Bit: rawInputInt * Scaling
                ' The quotient is rounded to a whole number when it is converted to Long, with
                ' halves going to the even neighbour. For example, 12.5 / 0.5 = 25.
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                If rawInputInt < 0 Then
                    ' Adding 2^32 turns a negative value into its 32-bit two's complement pattern.
                    ' For example, -5 becomes 4294967291 (&HFFFFFFFB).
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                If ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little
                    getAnalogRawInput = rawInputIntU32
                Else                                                'big
                    ' Reverses the four bytes. For example, &H11223344 becomes &H44332211.
                    getAnalogRawInput = (rawInputIntU32 >> 24) And &HFF
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32 >> 16) And &HFF) << 8
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32 >> 8) And &HFF) << 16
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32) And &HFF) << 24
                End If
            Case 2 '16Bit: rawInputInt * Scaling
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                If rawInputInt < 0 Then
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                ' Keeps the low 16 bits, so -5 becomes &HFFFB here.
                rawInputIntU32 = rawInputIntU32 And &HFFFF
                If ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little
                    getAnalogRawInput = rawInputIntU32 And &HFFFF
                Else                                                'big
                    ' Swaps the two bytes. For example, &H1234 becomes &H3412.
                    getAnalogRawInput = ((rawInputIntU32 >> 8) And &HFF)
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32) And &HFF) << 8
                End If
            Case 3 '8Bit: rawInputInt * Scaling
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                If rawInputInt < 0 Then
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                rawInputIntU32 = rawInputIntU32 And &HFF
                ' Eight-bit values have no byte order to choose from, so the endian setting is not
                ' read.
                getAnalogRawInput = (rawInputIntU32) And &HFF
            Case 4 '32Bit: rawInputInt * Scaling+Offset
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                ' The offset is added after scaling and rounding. For example, value 10, scale 0.1
                ' and offset -200 gives 100 - 200 = -100, which is stored as &HFFFFFF9C in 32
                ' bits.
                rawInputInt += ConFigDevice.AnalogInputOffset(AnalogNo)
                If rawInputInt < 0 Then
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                If ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little
                    getAnalogRawInput = rawInputIntU32
                Else                                                'big
                    getAnalogRawInput = (rawInputIntU32 >> 24) And &HFF
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32 >> 16) And &HFF) << 8
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32 >> 8) And &HFF) << 16
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32) And &HFF) << 24
                End If
            Case 5 '16Bit: rawInputInt * Scaling+Offset
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                rawInputInt += ConFigDevice.AnalogInputOffset(AnalogNo)
                If rawInputInt < 0 Then
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                rawInputIntU32 = rawInputIntU32 And &HFFFF
                If ConFigDevice.AnalogInputEndian(AnalogNo) = 0 Then 'little
                    getAnalogRawInput = rawInputIntU32 And &HFFFF
                Else                                                'big
                    getAnalogRawInput = ((rawInputIntU32 >> 8) And &HFF)
                    getAnalogRawInput = getAnalogRawInput Or ((rawInputIntU32) And &HFF) << 8
                End If
            Case 6 '8Bit: rawInputInt * Scaling + Offset
                rawInputInt = analogValue / ConFigDevice.AnalogInputScale(AnalogNo)
                rawInputInt += ConFigDevice.AnalogInputOffset(AnalogNo)
                If rawInputInt < 0 Then
                    rawInputIntU32 = 4294967296 + rawInputInt
                Else
                    rawInputIntU32 = rawInputInt
                End If
                ' Only the low 8 bits are returned. For example, -100 becomes &H9C.
                getAnalogRawInput = (rawInputIntU32) And &HFF
        End Select
    End Function

    ''' <summary>
    ''' Turns a string of input numbers into a bit pattern. The first character ends up in the
    ''' highest bit used, and the last character ends up in bit 0.
    ''' </summary>
    Private Function getDigitalInput(ByVal DeviceNo As Integer, ByVal ModeStr As String) As UInt16
        Dim i As Integer
        Dim ascVal As Integer
        getDigitalInput = 0
        ' A null, empty or all-blank string returns 0 without reading any inputs.
        If Trim(ModeStr) = "" Then
            Exit Function
        End If
        For i = 0 To Len(ModeStr) - 1
            ascVal = -1
            ' Only the characters 0 to 9 select an input. Any other character leaves ascVal at -1.
            Select Case ModeStr(i)
                Case "0"
                    ascVal = 0
                Case "1"
                    ascVal = 1
                Case "2"
                    ascVal = 2
                Case "3"
                    ascVal = 3
                Case "4"
                    ascVal = 4
                Case "5"
                    ascVal = 5
                Case "6"
                    ascVal = 6
                Case "7"
                    ascVal = 7
                Case "8"
                    ascVal = 8
                Case "9"
                    ascVal = 9
            End Select
            ' Every character shifts the pattern left, including characters that are not digits,
            ' so each character still takes one bit position, which stays 0 for non-digits. For
            ' example, "3x1" gives bit 2 = input 3, bit 1 = 0 and bit 0 = input 1.
            getDigitalInput <<= 1
            If ascVal <> -1 Then getDigitalInput += IIf(DigitalInput_g(DeviceNo, ascVal), 1, 0)
        Next
    End Function
End Class
