' Builds one outgoing J1939 frame image in the shared buffer TxJ1939_g(i)(j) from the
' configuration in ConFigDevice and the current values in AnalogInput_g and DigitalInput_g for row
' i. Slots 0 to 3 hold the header: the low 16 PGN bits, the priority shifted above PGN bits 16 and
' 17, the destination address and the constant 8. Slots 4 to 11 hold data bytes 1 to 8. A cursor
' walks those data bytes, and for each one the matching PGNDataN setting names an analog input, a
' group of four digital inputs, or nothing. Analog values are scaled, optionally offset, turned
' into a two's-complement pattern and split in the input's configured byte order, and the width of
' that encoding decides how far the cursor jumps.
Imports System.IO.Ports
Imports System.Math

Partial Public Class frmPCUtility
    Inherits Form

    ''' <summary>
    ''' Writes its result into TxJ1939_g(i)(j) in place and returns nothing, so that buffer must
    ''' already exist with at least twelve slots: data byte N goes to slot N + 3, and the last data
    ''' byte goes to slot 11. DetAddress defaults to 255, the J1939 global address, and is stored
    ''' exactly as given. Data slots that no setting covers, such as those whose PGNDataN is 0, are
    ''' not written and keep whatever an earlier call left in them.
    ''' </summary>
    Private Sub TransmitPhysicalPGN(i As Integer, j As Integer, Optional DetAddress As Byte = 255)
        ' Only the low 16 bits of the configured PGN go into slot 0. Bits 16 and 17 are carried
        ' into slot 1 on the next line, and any higher bits are dropped. Example: PGN &H1FEF1
        ' stores &HFEF1 here.
        TxJ1939_g(i)(j)(0) = ConFigDevice.PGN(i, j) And &HFFFF
        ' Shifting the priority left by two leaves bits 0 and 1 free for PGN bits 16 and 17, so
        ' the addition can never carry into the priority. Example: priority 6 with PGN &H1FEF1
        ' gives (6 << 2) + 1 = 25.
        TxJ1939_g(i)(j)(1) = (ConFigDevice.PGNPrio(i, j) << 2) + ((ConFigDevice.PGN(i, j) >> 16) And &H3)
        ' The destination address is stored unchanged. No check ties it to the PGN, so a caller
        ' that needs a specific address must pass it in.
        TxJ1939_g(i)(j)(2) = DetAddress
        ' Slot 3 is always 8, the same as the number of data slots (4 to 11) that the loop below
        ' may fill. It stays 8 even when some data bytes are configured as unused.
        TxJ1939_g(i)(j)(3) = 8

        ' e is the 1-based data byte currently being filled, and its value goes to slot e + 3.
        ' After each encoding, e moves forward by the number of bytes written (1, 2 or 4), so a
        ' wide value also consumes the PGNDataN settings of the bytes it covers. Example: a 2-byte
        ' analog in data byte 1 fills slots 4 and 5, e becomes 3, and PGNData2 is never read.
        Dim e As Integer = 1
        ' o only bounds the number of passes and is never read. Each branch that writes or skips a
        ' byte moves e forward by at least one, so eight passes are enough to reach data byte 8.
        ' Once e passes 8, no Case below matches and the remaining passes do nothing.
        For o As Integer = 0 To 7
        ' Each Case reads the PGNDataN setting that matches the current byte. The eight blocks
        ' share the same rules and differ in their starting slot and in which encodings still fit
        ' before slot 11.
        Select Case e
            Case 1
                ' Settings from 11 to AnalogInputQty + 10 select analog input number (setting -
                ' 11). The upper bound keeps tempaddr inside the configured inputs. Example: with
                ' four analog inputs, settings 11 to 14 map to inputs 0 to 3, and 15 falls through
                ' to the final Else.
                If (ConFigDevice.PGNData1(i, j) >= 11) AndAlso (ConFigDevice.PGNData1(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte               ' scratch for float

                    ' tempaddr indexes both the per-input settings in ConFigDevice (type, scale,
                    ' offset, endian) and the value AnalogInput_g(i, tempaddr), so one setting
                    ' ties all of them to the same input.
                    tempaddr = ConFigDevice.PGNData1(i, j) - 11

                    ' The input's configured type chooses both how the value is encoded and how
                    ' many data bytes it uses. A type with no Case in this block writes nothing to
                    ' the buffer.
                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' Full-resolution values bypass scale and offset, so the bytes sent are
                        ' the raw bit pattern of the stored value.
                        Case AIN_FULLFLOAT         '4 byte Full Resolution 
                            ' BitConverter.GetBytes returns the bytes in the machine's own order
                            ' (see BitConverter.IsLittleEndian). The LITTLE_ENDIAN branch copies
                            ' them as returned and the other branch reverses them. On a
                            ' little-endian machine, LITTLE_ENDIAN therefore puts the least
                            ' significant byte in slot 4.
                            FloatBuffer = BitConverter.GetBytes(AnalogInput_g(i, tempaddr))
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(4) = FloatBuffer(0)
                                TxJ1939_g(i)(j)(5) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(6) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(3)
                            Else
                                TxJ1939_g(i)(j)(4) = FloatBuffer(3)
                                TxJ1939_g(i)(j)(5) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(6) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(0)
                            End If
                            ' Four data bytes (slots 4 to 7) are now used, so e jumps from 1 to 5.
                            ' PGNData2 to PGNData4 are never read in that case.
                            e += 4
                            ' Exit Select leaves only the innermost Select, the one on the input
                            ' type. The Exit Select after its End Select then leaves the Select on
                            ' e, and the For loop moves on to its next pass.
                            Exit Select

                        ' Unlike AIN_FULLFLOAT, this type sends a scaled integer count rather than
                        ' the raw value, packed into the same four slots.
                        Case AIN_FLOAT4      '4 byte analog with scale only
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            ' The raw count is the input divided by its configured scale,
                            ' converted by CInt. CInt itself rounds to nearest and sends
                            ' exact halves to the even integer. Example: 37.5 / 0.5 = 75, and
                            ' CInt keeps that 75. A zero scale, or a quotient outside
                            ' the Integer range, makes this conversion throw.
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            ' Negative counts are mapped to their 32-bit two's-complement pattern.
                            ' Adding 2^32 in Long arithmetic gives a value that CUInt accepts for
                            ' every Integer from -2^31 upward. Example: -5 becomes 4294967291
                            ' (&HFFFFFFFB), which is sent as FB FF FF FF in LITTLE_ENDIAN order.
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                ' A non-negative Integer widens to UInteger without change, so
                                ' counts from 0 to Integer.MaxValue keep their value.
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Each byte comes from shifting the 32-bit pattern right in steps of 8
                            ' and masking with &HFF. Example: a count of 75 (&H0000004B) is sent
                            ' as 4B 00 00 00 in LITTLE_ENDIAN order and as 00 00 00 4B otherwise.
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(4) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            End If
                            ' The four data bytes just written are skipped, exactly as for
                            ' AIN_FULLFLOAT.
                            e += 4
                            Exit Select
                        ' Scaled exactly as AIN_FLOAT4, but only slots 4 and 5 are written, so the
                        ' count must fit in 16 bits to arrive unchanged.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 16 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Masking to 16 bits keeps the low half of the two's-complement
                            ' pattern, so negative counts survive as 16-bit values and large
                            ' counts wrap around. Example: -5 becomes &HFFFB, and 70000 becomes
                            ' 4464 (70000 - 65536).
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            ' Example: &H1234 is sent as 34 12 in LITTLE_ENDIAN order and as 12 34
                            ' otherwise.
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(4) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                            End If
                            ' Two bytes were used, so e moves from 1 to 3 and PGNData2 is skipped.
                            e += 2
                            Exit Select

                        ' A single byte has no order to choose, so AnalogInputEndian is not
                        ' consulted for this type.
                        Case AIN_FLOAT1	' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Only the low 8 bits remain. Example: a count of -1 is sent as &HFF,
                            ' and 300 is sent as 44 (300 - 256).
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                            ' One byte used, so the next pass reads PGNData2 for slot 5.
                            e += 1
                            Exit Select

                        ' The layout is the same as AIN_FLOAT4, but the count is held in a Long
                        ' and the configured offset is added before the sign test and packing.
                        Case AIN_FLOAT4O
                            '4 byte analog with scale and possible offset
                            Dim AnalogValueInt As Long
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CLng(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            ' The offset is added after scaling and rounding, so it is counted in
                            ' raw steps, not input units. Example: 10.25 / 0.25 is 41,
                            ' and an offset of -40 gives 1. The sign test runs after the
                            ' offset, so an offset can move a count across zero either way.
                            If AnalogValueInt < 0 Then
                                ' With Long arithmetic the scaled count plus offset can leave the
                                ' Integer range before this test. Any result from -2^32 to 2^32 -
                                ' 1 ends up as a UInteger through this branch or the next; a
                                ' result outside that range cannot be represented.
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                ' AnalogValueInt is a Long here, so this narrowing to UInteger
                                ' keeps the value only when it is at most 4294967295.
                                AnalogValueUINT = AnalogValueInt
                            End If

                            ' Example: input 250 with scale 0.25 gives 1000, and an offset of 24
                            ' gives 1024 (&H00000400). That is sent as 00 04 00 00 in
                            ' LITTLE_ENDIAN order and as 00 00 04 00 otherwise.
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(4) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            End If
                            ' Four bytes used, so e goes from 1 to 5, as for the other 4-byte
                            ' types.
                            e += 4
                            Exit Select

                        ' Scale and offset work as in AIN_FLOAT4O but in Integer arithmetic, and
                        ' only the low 16 bits are sent. Example: 10.25 with scale 0.25 gives 41,
                        ' and an offset of -50 then gives -9, which is sent as &HFFF7.
                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 16 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            ' The sign test runs on the offset result, so a negative offset can
                            ' turn a positive reading into a wrapped 16-bit pattern.
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' The low 16 bits are kept after the offset. Example: a count of 65530
                            ' with an offset of 10 gives 65540, which is sent as 4.
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(4) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' Scale, then offset, then only the low byte is sent. Example: 20 with
                        ' scale 0.5 gives 40, and an offset of -50 gives -10, which is sent as
                        ' &HF6.
                        Case AIN_FLOAT1O	' 1 byte  analog scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Masking here does the same job as the separate 8-bit mask in
                            ' AIN_FLOAT1: only bits 0 to 7 of the pattern reach slot 4.
                            TxJ1939_g(i)(j)(4) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select
                    ' Reached after every analog type. It leaves the Select on e so the loop
                    ' starts its next pass with the e set above.
                    Exit Select

                ElseIf (ConFigDevice.PGNData1(i, j) >= 1) AndAlso (ConFigDevice.PGNData1(i, j) <= 10) Then
                    ' Settings from 1 to 10 select entry (setting - 1) of CombinedDIN2Byte for row
                    ' i. That value holds four 4-bit selectors, lowest nibble first, and each
                    ' selector fills one 2-bit field of the data byte, starting from the top.
                    Dim x As Integer
                    ' The byte starts at 0, so a field whose selector is 11 to 15 (Case Else) is
                    ' sent as binary 00, the same as an input that is off.
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData1(i, j) - 1) And &HF
                    ' Selector 0 sets both bits of the top field (&HC0). Selectors 1 to 10 read
                    ' DigitalInput_g(i, selector - 1) and set bit 6 only when that input is True.
                    ' The field is therefore 11 with no input, 01 when on and 00 when off.
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            ' A plain assignment is enough because this is the first field
                            ' written. The later fields add to or Or into bits that are still
                            ' clear, so + and Or give the same result.
                            DigitalValue = IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData1(i, j) - 1) >> 4) And &HF
                    ' The second selector is nibble 1 (bits 4 to 7 of the combined value) and
                    ' fills bits 5 and 4 of the data byte.
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData1(i, j) - 1) >> 8) And &HF
                    ' The third selector is nibble 2 (bits 8 to 11) and fills bits 3 and 2.
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData1(i, j) - 1) >> 12) And &HF
                    ' The fourth selector is nibble 3 (bits 12 to 15) and fills bits 1 and 0.
                    ' Example: combined value &H0321 with inputs 0 and 2 True and input 1 False
                    ' gives &H40 + &H00 + &H04 + &H03 = &H47.
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' A digital group always uses exactly one data byte, so e advances by one.
                    TxJ1939_g(i)(j)(4) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData1(i, j) = 0 Then
                    ' Setting 0 leaves data byte 1 unused: slot 4 is not written, keeps its
                    ' earlier contents, and the next pass reads PGNData2.
                    e += 1
                Else
                    ' Any other setting, negative or above AnalogInputQty + 10, is passed over the
                    ' same way as 0.
                    e += 1
                End If

            ' This block applies the Case 1 rules to PGNData2 and starts at slot 5. It is only
            ' reached when data byte 1 used a single byte or was skipped.
            Case 2
                ' The range check matches Case 1: settings 11 to AnalogInputQty + 10 are analog
                ' inputs, and 1 to 10 are digital groups.
                If (ConFigDevice.PGNData2(i, j) >= 11) AndAlso (ConFigDevice.PGNData2(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData2(i, j) - 11

                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' A four-byte float here occupies slots 5 to 8, leaving data bytes 6 to 8
                        ' for later passes.
                        Case AIN_FULLFLOAT         ' 4 byte floating point avalue Full Resolution
                            FloatBuffer = BitConverter.GetBytes(AnalogInput_g(i, tempaddr))
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(5) = FloatBuffer(0)
                                TxJ1939_g(i)(j)(6) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(3)
                            Else
                                TxJ1939_g(i)(j)(5) = FloatBuffer(3)
                                TxJ1939_g(i)(j)(6) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(0)
                            End If
                            e += 4
                            Exit Select

                        ' The scaled count goes to slots 5 to 8. Example: a count of 1000
                        ' (&H000003E8) is sent as E8 03 00 00 in LITTLE_ENDIAN order.
                        Case AIN_FLOAT4      '4 byte analog with scale only
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            End If
                            ' e moves from 2 to 6, so PGNData3 to PGNData5 are not read.
                            e += 4
                            Exit Select

                        ' The 16-bit count goes to slots 5 and 6, so e moves from 2 to 4.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' A negative scale flips the sign before this mask. Example: input 10
                            ' with scale -0.5 gives -20, which becomes &HFFEC and is sent as EC FF
                            ' in LITTLE_ENDIAN order.
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' A single scaled byte in slot 5. Bits above bit 7 of the count are lost.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                        ' The Long-based offset encoding, the same as in Case 1, written to slots
                        ' 5 to 8.
                        Case AIN_FLOAT4O
                            '4 byte analog with scale and possible offset
                            Dim AnalogValueInt As Long
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CLng(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            ' The same two's-complement mapping as before. Example: a count of -1
                            ' after the offset becomes &HFFFFFFFF, which sends four bytes of &HFF.
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If

                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            End If
                            e += 4
                            Exit Select

                        ' The scaled count plus offset, reduced to 16 bits, goes to slots 5 and 6.
                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Example: a count of 100 with an offset of -200 gives -100, which is
                            ' kept as &HFF9C and sent as 9C FF in LITTLE_ENDIAN order.
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(5) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' One byte with scale and offset in slot 5. Only the low 8 bits of the
                        ' result are sent.
                        Case AIN_FLOAT1O	' 1 byte  analog with scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            TxJ1939_g(i)(j)(5) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select
                    ' This ends the pass for any analog setting in data byte 2, as in Case 1.
                    Exit Select

                ElseIf (ConFigDevice.PGNData2(i, j) >= 1) AndAlso (ConFigDevice.PGNData2(i, j) <= 10) Then
                    ' This digital group fills slot 5, using the same four-nibble layout as in
                    ' Case 1.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData2(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            ' Adding to the initial 0 gives the same result as the plain
                            ' assignment used in Case 1.
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData2(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            ' Adding &H30 to bits that are still clear gives the same result as
                            ' the Or used in the other blocks.
                            DigitalValue = DigitalValue + &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digital
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData2(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData2(i, j) - 1) >> 12) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 5, and the next pass handles data byte 3.
                    TxJ1939_g(i)(j)(5) = DigitalValue
                    e += 1

                ElseIf ConFigDevice.PGNData2(i, j) = 0 Then
                    ' Setting 0 leaves slot 5 untouched, as with data byte 1.
                    e += 1
                Else
                    e += 1
                End If

            ' The PGNData3 block starts at slot 6. A 4-byte value here fills slots 6 to 9 and
            ' moves e to 7, which still leaves slots 10 and 11 for data bytes 7 and 8.
            Case 3
                ' The same range split as the earlier blocks; the AnalogInputQty bound keeps
                ' tempaddr inside the configured inputs.
                If (ConFigDevice.PGNData3(i, j) >= 11) AndAlso (ConFigDevice.PGNData3(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData3(i, j) - 11

                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' A raw float fills slots 6 to 9, in the byte order chosen by the same
                        ' BitConverter rule as in Case 1.
                        Case AIN_FULLFLOAT         '4 byte floating point full resolution
                            FloatBuffer = BitConverter.GetBytes(AnalogInput_g(i, tempaddr))
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(6) = FloatBuffer(0)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(3)
                            Else
                                TxJ1939_g(i)(j)(6) = FloatBuffer(3)
                                TxJ1939_g(i)(j)(7) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(0)
                            End If
                            ' e moves from 3 to 7.
                            e += 4
                            Exit Select

                        ' A scaled 32-bit count fills slots 6 to 9. Example: a count of -2 is sent
                        ' as FE FF FF FF in LITTLE_ENDIAN order.
                        Case AIN_FLOAT4      '4 byte analog with scale only
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            End If
                            e += 4
                            Exit Select

                        ' Example: input 12.5 with scale 0.5 gives 25 (&H0019), which goes to
                        ' slots 6 and 7 as 19 00 in LITTLE_ENDIAN order.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' One scaled byte in slot 6; e moves on to data byte 4.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                        ' The Long count plus offset fills slots 6 to 9.
                        Case AIN_FLOAT4O
                            '4 byte analog with scale and possible offset
                            Dim AnalogValueInt As Long
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CLng(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)
                            ' Any sum from -2^32 to 2^32 - 1 ends up as a UInteger pattern here,
                            ' as in the earlier blocks.
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If

                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            End If
                            e += 4
                            Exit Select

                        ' The 16-bit count plus offset fills slots 6 and 7.
                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Wraps to 16 bits after the offset. Example: -1 becomes &HFFFF, sent
                            ' as FF FF in either byte order.
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(6) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' The low byte of the scaled count plus offset goes to slot 6.
                        Case AIN_FLOAT1O	' 1 byte  analog with scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Masking keeps only bits 0 to 7. Example: 255 with an offset of 1
                            ' gives 256, which is sent as 0.
                            TxJ1939_g(i)(j)(6) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select
                    ' This ends the pass for any analog setting in data byte 3.
                    Exit Select
                ElseIf (ConFigDevice.PGNData3(i, j) >= 1) AndAlso (ConFigDevice.PGNData3(i, j) <= 10) Then
                    ' This digital group fills slot 6. Example: combined value &H00A5 with input 4
                    ' False and input 9 True gives 0 + &H10 + &H0C + &H03 = &H1F.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData3(i, j) - 1) And &HF
                    ' Selector 5 (the low nibble of &H5) reads DigitalInput_g(i, 4); selector 0
                    ' would instead mark the top field with &HC0.
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData3(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digital
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData3(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData3(i, j) - 1) >> 12) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 6, and e moves on to data byte 4.
                    TxJ1939_g(i)(j)(6) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData3(i, j) = 0 Then
                    ' Setting 0 leaves slot 6 as it was.
                    e += 1
                Else
                    ' Out-of-range settings skip this byte exactly as 0 does.
                    e += 1
                End If

            ' The PGNData4 block starts at slot 7. A 4-byte value here fills slots 7 to 10 and
            ' moves e to 8, so only data byte 8 (slot 11) remains.
            Case 4
                ' The same analog range test as the earlier blocks.
                If (ConFigDevice.PGNData4(i, j) >= 11) AndAlso (ConFigDevice.PGNData4(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData4(i, j) - 11

                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' A raw float fills slots 7 to 10.
                        Case AIN_FULLFLOAT    'four byte floating point
                            FloatBuffer = BitConverter.GetBytes(AnalogInput_g(i, tempaddr))
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(7) = FloatBuffer(0)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(10) = FloatBuffer(3)
                            Else
                                TxJ1939_g(i)(j)(7) = FloatBuffer(3)
                                TxJ1939_g(i)(j)(8) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(10) = FloatBuffer(0)
                            End If
                            ' e moves from 4 to 8, so PGNData5 to PGNData7 are not read.
                            e += 4
                            Exit Select

                        ' A scaled 32-bit count fills slots 7 to 10, least significant byte first
                        ' when the input is LITTLE_ENDIAN.
                        Case AIN_FLOAT4      '4 byte analog with scale only
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            End If
                            e += 4
                            Exit Select

                        ' A 16-bit count fills slots 7 and 8, and e moves to 6.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' One scaled byte in slot 7. Example: 127.5 with scale 0.5 gives 255
                        ' (&HFF), while 128 with scale 0.5 gives 256, which is sent as 0.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                        ' The Long count plus offset fills slots 7 to 10, the last 4-byte position
                        ' that still leaves room after it.
                        Case AIN_FLOAT4O
                            '4 byte analog with scale and possible offset
                            Dim AnalogValueInt As Long
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CLng(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            ' The same two's-complement mapping as in the earlier blocks.
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If

                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            End If
                            e += 4
                            Exit Select


                        ' The 16-bit count plus offset fills slots 7 and 8.
                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(7) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            End If
                            e += 2
                            Exit Select

                        ' The low byte of the scaled count plus offset goes to slot 7.
                        Case AIN_FLOAT1O	' 1 byte  analog with scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Only bits 0 to 7 of the result reach the buffer.
                            TxJ1939_g(i)(j)(7) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select
                    Exit Select
                ElseIf (ConFigDevice.PGNData4(i, j) >= 1) AndAlso (ConFigDevice.PGNData4(i, j) <= 10) Then
                    ' This digital group fills slot 7. Example: combined value &H000C puts
                    ' selector 12 in the top field; Case Else leaves that field 00, and the other
                    ' three selectors are 0, giving &H30 + &H0C + &H03 = &H3F.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData4(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData4(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData4(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData4(i, j) - 1) >> 12) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 7, and e moves on to data byte 5.
                    TxJ1939_g(i)(j)(7) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData4(i, j) = 0 Then
                    ' Setting 0 leaves slot 7 untouched.
                    e += 1
                Else
                    e += 1
                End If

            ' The PGNData5 block starts at slot 8. A 4-byte value here ends exactly at slot 11, so
            ' those branches leave the loop with Exit For instead of advancing e. The 1- and
            ' 2-byte types still advance e.
            Case 5
                ' The same analog range test as the earlier blocks.
                If (ConFigDevice.PGNData5(i, j) >= 11) AndAlso (ConFigDevice.PGNData5(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData5(i, j) - 11

                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' A raw float fills the final four slots, 8 to 11.
                        Case AIN_FULLFLOAT         '4 byte floating point full resolution
                            FloatBuffer = BitConverter.GetBytes(AnalogInput_g(i, tempaddr))
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(8) = FloatBuffer(0)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(10) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(11) = FloatBuffer(3)
                            Else
                                TxJ1939_g(i)(j)(8) = FloatBuffer(3)
                                TxJ1939_g(i)(j)(9) = FloatBuffer(2)
                                TxJ1939_g(i)(j)(10) = FloatBuffer(1)
                                TxJ1939_g(i)(j)(11) = FloatBuffer(0)
                            End If
                            ' All remaining data slots are filled, so Exit For ends the loop
                            ' without reading PGNData6 to PGNData8.
                            Exit For

                        ' A scaled 32-bit count fills slots 8 to 11, the last four data bytes.
                        Case AIN_FLOAT4      '4 byte analog with scale only
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(11) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            End If
                            ' As with the float, nothing is left to encode, so the loop ends here.
                            Exit For

                        ' A 16-bit count in slots 8 and 9 leaves data bytes 7 and 8 for later
                        ' passes.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            End If
                            ' e moves from 5 to 7, so PGNData6 is skipped.
                            e += 2
                            Exit Select

                        ' One scaled byte in slot 8.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            ' One byte used, so the next pass reads PGNData6 for slot 9.
                            e += 1
                            Exit Select

                        ' The Long count plus offset fills slots 8 to 11.
                        Case AIN_FLOAT4O
                            '4 byte analog with scale and possible offset
                            Dim AnalogValueInt As Long
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CLng(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If

                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(11) = (AnalogValueUINT >> 24) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 24) And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 16) And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            End If
                            ' The frame is full after this encoding, so the loop stops.
                            Exit For

                        ' The 16-bit count plus offset fills slots 8 and 9.
                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(8) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            End If
                            ' e moves to 7, and data byte 6 is skipped because slot 9 already
                            ' holds the second byte.
                            e += 2
                            Exit Select

                        ' The low byte of the scaled count plus offset goes to slot 8.
                        Case AIN_FLOAT1O	' 1 byte  analog with scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            TxJ1939_g(i)(j)(8) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select
                    ' Only the types that advance e reach this line; the 4-byte types have already
                    ' left the loop.
                    Exit Select
                ElseIf (ConFigDevice.PGNData5(i, j) >= 1) AndAlso (ConFigDevice.PGNData5(i, j) <= 10) Then
                    ' This digital group fills slot 8, using the same selector layout as the
                    ' earlier blocks.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData5(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData5(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData5(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData5(i, j) - 1) >> 12) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 8, and the next pass handles data byte 6.
                    TxJ1939_g(i)(j)(8) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData5(i, j) = 0 Then
                    ' Setting 0 leaves slot 8 untouched.
                    e += 1
                Else
                    e += 1
                End If

            ' The PGNData6 block starts at slot 9, so only three slots remain and only the 1- and
            ' 2-byte encodings have branches.
            Case 6
                ' The same analog range test as the earlier blocks.
                If (ConFigDevice.PGNData6(i, j) >= 11) AndAlso (ConFigDevice.PGNData6(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData6(i, j) - 11

                    ' AIN_FULLFLOAT and AIN_FLOAT4 have no Case in this block, so those types
                    ' write nothing here.
                    Select Case ConFigDevice.AnalogInputType(tempaddr)
                        ' A 16-bit count fills slots 9 and 10 and moves e to 8, leaving slot 11.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            End If
                            ' e moves from 6 to 8.
                            e += 2
                            Exit Select

                        ' One scaled byte in slot 9.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                        ' Visual Basic cases never fall through, so AIN_FLOAT4O runs none of the
                        ' AIN_FLOAT2O code below and writes nothing.
                        Case AIN_FLOAT4O
                            ' 4 bytes do not fit

                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            ' Example: 3 with scale 0.25 gives 12, and an offset of 1000 gives
                            ' 1012 (&H03F4), which goes to slots 9 and 10 as F4 03 in
                            ' LITTLE_ENDIAN order.
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(9) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            End If
                            ' e moves from 6 to 8, so PGNData7 is not read.
                            e += 2
                            Exit Select

                        ' The low byte of the scaled count plus offset goes to slot 9.
                        Case AIN_FLOAT1O	' 1 byte  analog with scale and offset (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Only bits 0 to 7 reach slot 9.
                            TxJ1939_g(i)(j)(9) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select

                    ' This ends the pass for any analog setting in data byte 6.
                    Exit Select
                ElseIf (ConFigDevice.PGNData6(i, j) >= 1) AndAlso (ConFigDevice.PGNData6(i, j) <= 10) Then
                    ' This digital group fills slot 9, using the same four-nibble layout.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData6(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData6(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData6(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData6(i, j) - 1) >> 12) And &HF

                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 9, and e moves on to data byte 7.
                    TxJ1939_g(i)(j)(9) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData6(i, j) = 0 Then
                    ' Setting 0 leaves slot 9 untouched.
                    e += 1
                Else
                    e += 1
                End If

            ' The PGNData7 block starts at slot 10, leaving two slots. A 2-byte value fills both
            ' and ends the loop, while a 1-byte value moves e to 8.
            Case 7
                If (ConFigDevice.PGNData7(i, j) >= 11) AndAlso (ConFigDevice.PGNData7(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData7(i, j) - 11

                    ' Only 1- and 2-byte types have code here. AIN_FULLFLOAT and AIN_FLOAT4 have
                    ' no Case, and AIN_FLOAT4O has an empty one.
                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' A 16-bit count fills slots 10 and 11, the last two data bytes.
                        Case AIN_FLOAT2
                            '2 byte analog with scale only (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(11) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            End If
                            ' Both remaining slots are filled, so Exit For ends the loop and
                            ' PGNData8 is never read.
                            Exit For


                        ' One scaled byte in slot 10. The next pass handles data byte 8.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                        ' An empty Case: AIN_FLOAT4O writes nothing in this block.
                        Case AIN_FLOAT4O
                            ' 4 bytes do not fit

                        Case AIN_FLOAT2O
                            '2 byte analog with scale and possible offset (normally 10 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset 
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFFFUI
                            If ConFigDevice.AnalogInputEndian(tempaddr) = LITTLE_ENDIAN Then
                                TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                                TxJ1939_g(i)(j)(11) = (AnalogValueUINT >> 8) And &HFFUI
                            Else
                                TxJ1939_g(i)(j)(10) = (AnalogValueUINT >> 8) And &HFFUI
                                TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            End If
                            ' Slots 10 and 11 now hold the offset count, so the loop ends.
                            Exit For

                        ' Example: 5 with scale 1 and an offset of -6 gives -1, which is sent as
                        ' &HFF in slot 10.
                        Case AIN_FLOAT1O 'take only low byte (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)

                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Only bits 0 to 7 of the result reach slot 10.
                            TxJ1939_g(i)(j)(10) = AnalogValueUINT And &HFFUI
                            e += 1
                            Exit Select

                    End Select

                    ' Only 1-byte types and types that wrote nothing reach this line; the 2-byte
                    ' types have already left the loop.
                    Exit Select
                ElseIf (ConFigDevice.PGNData7(i, j) >= 1) AndAlso (ConFigDevice.PGNData7(i, j) <= 10) Then
                    ' This digital group fills slot 10, using the same four-nibble layout.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData7(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData7(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData7(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData7(i, j) - 1) >> 12) And &HF

                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 10, and e moves to 8.
                    TxJ1939_g(i)(j)(10) = DigitalValue
                    e += 1
                ElseIf ConFigDevice.PGNData7(i, j) = 0 Then
                    ' Setting 0 leaves slot 10 untouched.
                    e += 1
                Else
                    e += 1
                End If

            ' PGNData8 is the last data byte, in slot 11. Every branch that writes it ends the
            ' loop with Exit For.
            Case 8
                ' The same analog range test as the earlier blocks; no Else follows, so
                ' out-of-range settings write nothing here.
                If (ConFigDevice.PGNData8(i, j) >= 11) AndAlso (ConFigDevice.PGNData8(i, j) <= (ConFigDevice.AnalogInputQty + 10)) Then
                    Dim tempaddr As Integer
                    Dim FloatBuffer(3) As Byte

                    tempaddr = ConFigDevice.PGNData8(i, j) - 11

                    ' Only 1-byte types have code here. AIN_FLOAT4O and AIN_FLOAT2O share an empty
                    ' Case, and the remaining types have no Case.
                    Select Case ConFigDevice.AnalogInputType(tempaddr)

                        ' Example: 63.75 with scale 0.25 gives 255, which is sent as &HFF in slot
                        ' 11.
                        Case AIN_FLOAT1 ' 1 byte  analog scale only (normally 8 bit)
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            AnalogValueUINT = AnalogValueUINT And &HFFUI
                            TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            ' The frame is complete after the last slot, so the loop stops.
                            Exit For

                        ' A single remaining slot cannot hold two or four bytes, so these offset
                        ' types write nothing.
                        Case AIN_FLOAT4O, AIN_FLOAT2O
                            ' more than one byte does not fit

                        Case AIN_FLOAT1O 'take only low byte (normally 8 bit)
                            ' The low byte of the scaled count plus offset goes to slot 11.
                            Dim AnalogValueInt As Integer
                            Dim AnalogValueUINT As UInteger
                            'Scale
                            AnalogValueInt = CInt(AnalogInput_g(i, tempaddr) / ConFigDevice.AnalogInputScale(tempaddr))
                            'offset
                            AnalogValueInt = AnalogValueInt + ConFigDevice.AnalogInputOffset(tempaddr)
                            If AnalogValueInt < 0 Then
                                AnalogValueUINT = CUInt(AnalogValueInt + 4294967296)
                            Else
                                AnalogValueUINT = AnalogValueInt
                            End If
                            ' Only bits 0 to 7 of the result reach the last slot.
                            TxJ1939_g(i)(j)(11) = AnalogValueUINT And &HFFUI
                            ' Slot 11 is the last data byte, so the loop ends.
                            Exit For

                    End Select

                    ' Only types that wrote nothing reach this line; the others have already left
                    ' the loop.
                    Exit Select

                ElseIf (ConFigDevice.PGNData8(i, j) >= 1) AndAlso (ConFigDevice.PGNData8(i, j) <= 10) Then
                    ' This digital group fills the last slot, 11, using the same four-nibble
                    ' layout.
                    Dim x As Integer
                    Dim DigitalValue As Byte = 0

                    'check for priority settings
                    'First Digitial
                    x = ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData8(i, j) - 1) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = &HC0
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H40, 0)
                        Case Else

                    End Select

                    'Second digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData8(i, j) - 1) >> 4) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H30
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H10, 0)
                        Case Else

                    End Select

                    'Third Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData8(i, j) - 1) >> 8) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &HC
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H4, 0)
                        Case Else

                    End Select

                    'Four Digitial
                    x = (ConFigDevice.CombinedDIN2Byte(i, ConFigDevice.PGNData8(i, j) - 1) >> 12) And &HF
                    Select Case x
                        Case 0      ' no change
                            DigitalValue = DigitalValue Or &H3
                        Case 1 To 10
                            DigitalValue = DigitalValue + IIf(DigitalInput_g(i, x - 1) = True, &H1, 0)
                        Case Else

                    End Select
                    ' The packed group goes to slot 11; no data byte follows, so the loop ends.
                    TxJ1939_g(i)(j)(11) = DigitalValue
                    Exit For

                ElseIf ConFigDevice.PGNData8(i, j) = 0 Then
                    ' Setting 0 on the last byte leaves slot 11 with its earlier contents.
                    e += 1
                    ' No data bytes remain, so the loop stops here too.
                    Exit For
                End If
        End Select
        Next

    End Sub

End Class
