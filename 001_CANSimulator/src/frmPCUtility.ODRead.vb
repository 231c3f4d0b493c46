' Reads object dictionary entries for the simulated CANopen devices, keeps a per-device stack of
' active fault and warning codes, sets which cells of open object-dictionary windows can be
' edited, and unpacks received RPDO frames into debug values and TPDO periods. isODReadable turns
' a CANopen index and subindex into a slot of the per-device tables OD4CommunicationProfile,
' OD4RPDOCom, OD4RPDOMapping, OD4TPDOCom, OD4TPDOMapping and OD4Mfg, and returns the value with
' its width in bytes. The same slot layout is reused by Enable_Disable_OD_SpecialItems to address
' text boxes and by setDebugByRPDO to decode mapped data: three slots per PDO communication
' record, eleven per PDO mapping record, and the offsets 0, 33, 66, 83 and 94 in the manufacturer
' table. push_FaultWarnings, pop_FaultWarnings and RemoveFaultWarning share FaultWarningStack, its
' top counter and two position tables, and each one updates all of them together so the tables
' match the stack contents.
Imports System
Imports System.ComponentModel
Imports System.Drawing
Imports System.Drawing.Printing
Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Windows.Forms
Partial Public Class frmPCUtility
    Inherits Form

    ''' <summary>
    ''' Every record structure here starts with the device number and ends with a 16-bit checksum
    ''' field.
    ''' </summary>
    Public Structure OutputDataInforStru
        Dim DeviceNo As Byte
        Dim FaultIn As UInt32
        Dim WarnIn As UInt32
        Dim checksum As UInt16 'invalid for RS232
    End Structure

    Public Structure OutputDebugInforStru
        Dim DeviceNo As Byte
        ''' <summary>
        ''' VBFixedArray(31) gives bounds 0 to 31, that is 32 elements, for VB file I/O and
        ''' marshalling; as a structure field the array itself stays Nothing until it is allocated
        ''' with ReDim.
        ''' </summary>
        <VBFixedArray(31)>
        Dim Debug() As UInt16
        <VBFixedArray(31)>
        Dim DebugSng() As Single
        Dim checksum As UInt16 'invalid for RS232
    End Structure

    Public Structure InputCMDStru
        Dim DeviceNo As Byte
        Dim Command As UInt16
        Dim checksum As UInt16 'invalid for RS232
    End Structure

    ''' <summary>
    ''' The fault, warning, digital-input and analog records share the DeviceNo, WhichType, value,
    ''' checksum layout; the analog record adds an AnalogNo byte before its Single value.
    ''' </summary>
    Public Structure FaultInInforStru
        Dim DeviceNo As Byte
        Dim WhichType As Byte
        Dim FaultIn As UInt32
        Dim checksum As UInt16
    End Structure

    Public Structure WarnInInforStru
        Dim DeviceNo As Byte
        Dim WhichType As Byte
        Dim WarnIn As UInt32
        Dim checksum As UInt16
    End Structure

    Public Structure DinInforStru
        Dim DeviceNo As Byte
        Dim WhichType As Byte
        Dim Din As UInt16
        Dim checksum As UInt16
    End Structure

    Public Structure AnalogInforStru
        Dim DeviceNo As Byte
        Dim WhichType As Byte
        Dim AnalogNo As Byte
        Dim Analog As Single
        Dim checksum As UInt16
    End Structure

#Region " OD items "
    '
    '* It includes PDO period, Config baude rate of CAN Comm MCU ,Dead time PWM period ...,
    '* Parameters which include WindowType ...
    '* Minmal..SlowZoneBaseFreq....WarningSpeedUnder...etc.
    '*Packet version
    '*Bootloader version
    '*Language version.
    '

    Private Function isODReadable(ByVal DeviceNo As Integer, ByVal Index As Integer, ByVal subIndex As Integer, ByRef ReadResult As UInteger, ByRef ReadStringResult As String, ByRef ByteQTY As Byte, ByRef isString As Boolean) As Boolean
        ' Stays False for any device, index or subindex outside the branches below, and then the
        ' ByRef outputs are left as the caller passed them.
        Dim isReadable As Boolean = False

        ' Cleared first so that only the 0x1008 to 0x100A branch reports a string; on that branch
        ' ReadResult is not written.
        isString = False
        ' DeviceNo must be below the configured device count, otherwise no table is read.
        If DeviceNo < ConFigDevice.DeviceQty Then
            ' 0x1000 and 0x1001 map to profile slots 0 and 1. The slot's Type then picks the
            ' width: types 0, 1 and 4 give 1 byte, 2 and 5 give 2 bytes, 3, 6 and 7 give 4 bytes,
            ' and any other Type leaves ByteQTY unchanged; the same rule repeats in every typed
            ' branch below.
            If Index >= &H1000 And Index <= &H1001 Then
                If subIndex = 0 Then
                    isReadable = True
                    ReadResult = OD4CommunicationProfile(DeviceNo, Index - &H1000).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 0 Or OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1000).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index = &H1003 Then  'DeviceError
                ' Subindexes 0 to 4 of 0x1003 occupy profile slots 2 to 6, so subindex 3 reads
                ' slot 5.
                If subIndex >= 0 And subIndex <= 4 Then
                    isReadable = True
                    ReadResult = OD4CommunicationProfile(DeviceNo, 2 + subIndex).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 0 Or OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index >= &H1005 And Index <= &H1006 Then
                If subIndex = 0 Then
                    isReadable = True
                    ' 0x1005 and 0x1006 follow the 0x1003 block in slots 7 and 8, e.g. 0x1006
                    ' gives 1 + 7 = 8.
                    ReadResult = OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 0 Or OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index >= &H1008 And Index <= &H100A Then
                If subIndex = 0 Then
                    isReadable = True
                    ' 0x1008 to 0x100A are string entries in slots 9 to 11; ByteQTY is the string
                    ' length in characters, not a width taken from Type.
                    isString = True
                    ReadStringResult = OD4CommunicationProfile(DeviceNo, Index - &H1008 + 9).Value4String
                    ByteQTY = ReadStringResult.Length
                End If
            ElseIf Index >= &H100C And Index <= &H100D Then
                If subIndex = 0 Then
                    isReadable = True
                    ' 0x100C and 0x100D occupy slots 12 and 13.
                    ReadResult = OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 0 Or OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index = &H1017 Then   'Producer Heartbeat time
                If subIndex = 0 Then
                    isReadable = True
                    ' 0x1017 is slot 14, the same cell that Enable_Disable_OD_SpecialItems unlocks
                    ' for OD_type 0.
                    ReadResult = OD4CommunicationProfile(DeviceNo, 13 + 1).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 0 Or OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, 13 + 1).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index = &H1018 Then  'Identity object
                If subIndex >= 0 And subIndex <= 4 Then
                    isReadable = True
                    ' Subindexes 0 to 4 of 0x1018 use slots 15 to 19, e.g. subindex 2 reads slot
                    ' 17.
                    ReadResult = OD4CommunicationProfile(DeviceNo, 15 + subIndex).Value4Integer
                    If OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 0 Or OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 1 _
                        Or OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 2 _
                        Or OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 3 _
                        Or OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 6 _
                        Or OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index >= &H1400 And Index <= &H1400 + ConFigDevice.RPDOQty(DeviceNo) - 1 Then ' RPDO Comm
                ' Only as many RPDO communication records as ConFigDevice.RPDOQty reports for this
                ' device are reachable, each with subindexes 0 to 2.
                If subIndex >= 0 And subIndex <= 2 Then
                    '
                    '* PDO0: First RPDO. PDO1:Second RPDO...
                    '
                    isReadable = True
                    ' Slot = record number * 3 + subindex, so 0x1401 subindex 2 reads slot 1 * 3 +
                    ' 2 = 5.
                    ReadResult = OD4RPDOCom(DeviceNo, ((Index - &H1400) * 3 + subIndex)).Value4Integer
                    If OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 0 Or OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 1 _
                        Or OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 2 _
                        Or OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 3 _
                        Or OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 6 _
                        Or OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index >= &H1600 And Index <= &H1600 + ConFigDevice.RPDOQty(DeviceNo) - 1 Then ' RPDO Mapping
                ' Each mapping record takes 11 slots and its slot 0 holds the number of mapped
                ' entries, which bounds the readable subindexes: with 3 entries only subindexes 0
                ' to 3 succeed.
                Dim NumberOfEntries As Byte = OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + 0).Value4Integer
                If subIndex >= 0 And subIndex <= NumberOfEntries Then
                    '
                    '* PDO0: First RPDO. PDO1:Second RPDO...
                    '
                    isReadable = True
                    ' For example 0x1602 subindex 3 reads slot 2 * 11 + 3 = 25.
                    ReadResult = OD4RPDOMapping(DeviceNo, ((Index - &H1600) * 11 + subIndex)).Value4Integer
                    If OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 0 Or OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 1 _
                        Or OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 2 _
                        Or OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 3 _
                        Or OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 6 _
                        Or OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If

            ElseIf Index >= &H1800 And Index <= &H1800 + ConFigDevice.TPDOQty(DeviceNo) - 1 Then
                ' TPDO communication records from 0x1800 use the same three-slot layout as the
                ' RPDO ones, bounded by ConFigDevice.TPDOQty.
                If subIndex >= 0 And subIndex <= 2 Then
                    '
                    '* PDO0: First TPDO. PDO1:Second TPDO...
                    '
                    isReadable = True
                    ReadResult = OD4TPDOCom(DeviceNo, ((Index - &H1800) * 3 + subIndex)).Value4Integer
                    If OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 0 Or OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 1 _
                        Or OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 2 _
                        Or OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 3 _
                        Or OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 6 _
                        Or OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index >= &H1A00 And Index <= &H1A00 + ConFigDevice.TPDOQty(DeviceNo) - 1 Then
                ' TPDO mapping from 0x1A00 uses 11 slots per record, and the entry count in slot 0
                ' limits the subindexes, as for RPDO mapping.
                Dim NumberOfEntries As Byte = OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + 0).Value4Integer
                If subIndex >= 0 And subIndex <= NumberOfEntries Then
                    '
                    '* PDO0: First TPDO. PDO1:Second TPDO...
                    '
                    isReadable = True
                    ReadResult = OD4TPDOMapping(DeviceNo, ((Index - &H1A00) * 11 + subIndex)).Value4Integer
                    If OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 0 Or OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 1 _
                        Or OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 2 _
                        Or OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 3 _
                        Or OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 6 _
                        Or OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index = OD4Mfg(DeviceNo, 0).Index Then ' debug

                ' The manufacturer object indexes come from the Index field of fixed OD4Mfg slots,
                ' not from constants. They are tested only after the PDO ranges, so an index
                ' falling inside a PDO range is answered there. Debug subindexes 0 to 32 map
                ' straight to slots 0 to 32; subindex 0 is reported as 1 byte and the values as 2
                ' bytes.
                If subIndex >= 0 And subIndex <= 32 Then
                    isReadable = True
                    ReadResult = OD4Mfg(DeviceNo, subIndex).Value4Integer
                    ByteQTY = 2
                    If subIndex = 0 Then
                        ByteQTY = 1
                    End If
                End If
            ElseIf Index = OD4Mfg(DeviceNo, 33).Index Then 'debug float
                ' The float debug object occupies slots 33 to 65, and its Single values are
                ' returned as their raw 32-bit pattern so that callers can handle them like
                ' integers.
                If subIndex >= 0 And subIndex <= 32 Then
                    isReadable = True

                    Dim inBuff(3) As Byte
                    ' GetBytes returns the bytes in machine order, and the shifts below rebuild
                    ' them with inBuff(3) as the high byte. On a little-endian machine 1.0 (bytes
                    ' 00 00 80 3F) becomes &H3F800000. setDebugByRPDO reverses this with
                    ' BitConverter.ToSingle.
                    inBuff = BitConverter.GetBytes(OD4Mfg(DeviceNo, 33 + subIndex).Value4Single)
                    ReadResult = inBuff(3)
                    ReadResult = (ReadResult << 8) + inBuff(2)
                    ReadResult = (ReadResult << 8) + inBuff(1)
                    ReadResult = (ReadResult << 8) + inBuff(0)
                    ByteQTY = 4
                    If subIndex = 0 Then
                        ByteQTY = 1
                    End If
                End If
            ElseIf Index = OD4Mfg(DeviceNo, 66).Index Then 'TPDO period
                ' TPDO periods start at slot 66. Subindex runs from 0 to TPDOQty, and subindex n
                ' reads slot 66 + n, which setDebugByRPDO also writes as the period of TPDO n - 1.
                If subIndex >= 0 And subIndex <= ConFigDevice.TPDOQty(DeviceNo) Then
                    isReadable = True
                    ReadResult = OD4Mfg(DeviceNo, 66 + subIndex).Value4Integer
                    ByteQTY = 2
                    If subIndex = 0 Then
                        ByteQTY = 1
                    End If
                End If

            ElseIf Index = OD4Mfg(DeviceNo, 83).Index Then 'Baud rate
                Dim MaxSubIndex As Byte
                ' Unlike the fixed ranges above, the highest baud-rate subindex is the value
                ' stored in the object's own slot 83, and slots 83 + subindex are read with the
                ' usual Type-to-width rule.
                MaxSubIndex = OD4Mfg(DeviceNo, 83).Value4Integer
                If subIndex >= 0 And subIndex <= MaxSubIndex Then
                    isReadable = True
                    ReadResult = OD4Mfg(DeviceNo, 83 + subIndex).Value4Integer
                    If OD4Mfg(DeviceNo, 83 + subIndex).Type = 0 Or OD4Mfg(DeviceNo, 83 + subIndex).Type = 1 _
                    Or OD4Mfg(DeviceNo, 83 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4Mfg(DeviceNo, 83 + subIndex).Type = 2 _
                        Or OD4Mfg(DeviceNo, 83 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4Mfg(DeviceNo, 83 + subIndex).Type = 3 _
                        Or OD4Mfg(DeviceNo, 83 + subIndex).Type = 6 _
                        Or OD4Mfg(DeviceNo, 83 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            ElseIf Index = OD4Mfg(DeviceNo, 94).Index Then 'calibration constants
                Dim MaxSubIndex As Byte
                ' Calibration constants use the same scheme from slot 94, whose value is the
                ' highest valid subindex.
                MaxSubIndex = OD4Mfg(DeviceNo, 94).Value4Integer
                If subIndex >= 0 And subIndex <= MaxSubIndex Then
                    isReadable = True
                    ReadResult = OD4Mfg(DeviceNo, 94 + subIndex).Value4Integer
                    If OD4Mfg(DeviceNo, 94 + subIndex).Type = 0 Or OD4Mfg(DeviceNo, 94 + subIndex).Type = 1 _
                    Or OD4Mfg(DeviceNo, 94 + subIndex).Type = 4 Then

                        ByteQTY = 1
                    ElseIf OD4Mfg(DeviceNo, 94 + subIndex).Type = 2 _
                        Or OD4Mfg(DeviceNo, 94 + subIndex).Type = 5 Then

                        ByteQTY = 2
                    ElseIf OD4Mfg(DeviceNo, 94 + subIndex).Type = 3 _
                        Or OD4Mfg(DeviceNo, 94 + subIndex).Type = 6 _
                        Or OD4Mfg(DeviceNo, 94 + subIndex).Type = 7 Then
                        ByteQTY = 4
                    End If
                End If
            End If
        End If

        Return (isReadable)
    End Function
#End Region

#Region " Pre-operation mode"

#End Region 'Pre-operation mode

#Region " Faults and Warnings "
    '
    '* Please refer to "CANOpen Faults and Warnings.xls" file.
    '* * N   ---   not define
    '* * D   ---   don't care
    '

    Private Sub push_FaultWarnings(ByVal DeviceNo As Integer, ByVal faultWarnNo As Byte)
        ' The masked code indexes WarningPosInStack, so a code whose masked value exceeds &H1F is
        ' dropped without touching the stack.
        If (faultWarnNo And PRE_OPERATION_CANOPEN) > &H1F Then
            Exit Sub
        End If
        ' TopOfFaultWarningStack is the entry count and therefore also the index of the next free
        ' slot.
        FaultWarningStack(DeviceNo, TopOfFaultWarningStack(DeviceNo)) = faultWarnNo
        ' Bit 7 clear marks a fault, tracked by its full code; bit 7 set marks a warning, tracked
        ' by its masked code. The recorded slot lets RemoveFaultWarning find the entry without
        ' scanning. Pushing a code that is already present overwrites its recorded slot with the
        ' newer one.
        If (faultWarnNo And &H80) = 0 Then  ''high level fault
            FaultPosInStack(DeviceNo, faultWarnNo) = TopOfFaultWarningStack(DeviceNo)
        Else
            'warning
            WarningPosInStack(DeviceNo, faultWarnNo And PRE_OPERATION_CANOPEN) = TopOfFaultWarningStack(DeviceNo)
        End If

        TopOfFaultWarningStack(DeviceNo) = TopOfFaultWarningStack(DeviceNo) + 1

        Return
    End Sub
    ''' <summary>
    ''' Removes the newest entry and marks its code absent with -1; callers must only pop a
    ''' non-empty stack, because the counter is decremented before it is used as an index.
    ''' </summary>
    Private Function pop_FaultWarnings(ByVal DeviceNo As Integer) As Byte  ' Return the code which is pop out
        Dim FaultWarnNo As Byte

        TopOfFaultWarningStack(DeviceNo) = TopOfFaultWarningStack(DeviceNo) - 1
        FaultWarnNo = FaultWarningStack(DeviceNo, TopOfFaultWarningStack(DeviceNo))
        If (FaultWarnNo And &H80) = 0 Then  ''high level fault
            FaultPosInStack(DeviceNo, FaultWarnNo) = -1
        Else
            'warning
            WarningPosInStack(DeviceNo, FaultWarnNo And PRE_OPERATION_CANOPEN) = -1
        End If
        Return (FaultWarnNo)
    End Function
    ''' <summary>
    ''' Deletes one code from anywhere in the stack and keeps the order of the entries above it.
    ''' </summary>
    Private Sub RemoveFaultWarning(ByVal DeviceNo As Integer, ByVal FaultWarnNo As Byte)
        Dim SearchPosInStack As Integer

        ' On an empty stack nothing changes.
        If TopOfFaultWarningStack(DeviceNo) > 0 Then
            If (FaultWarnNo And &H80) = 0 Then  ''high level fault
                ' The recorded slot is read and then cleared; for a code that is not on the stack
                ' it is -1, so the range test below skips the removal.
                SearchPosInStack = FaultPosInStack(DeviceNo, FaultWarnNo)
                FaultPosInStack(DeviceNo, FaultWarnNo) = -1
            Else
                'warning
                SearchPosInStack = WarningPosInStack(DeviceNo, FaultWarnNo And PRE_OPERATION_CANOPEN)
                WarningPosInStack(DeviceNo, FaultWarnNo And PRE_OPERATION_CANOPEN) = -1
            End If

            ' Slots outside 0 to 63 are treated as not present and leave the counter unchanged.
            If SearchPosInStack >= 0 And SearchPosInStack < 64 Then
                ' Entries above the removed slot move down one place. With stack A, B, C and top
                ' 3, removing B (slot 1) copies C to slot 1, changes C's recorded slot from 2 to 1
                ' and leaves top 2. If the removed code was on top, the loop is skipped.
                If SearchPosInStack < TopOfFaultWarningStack(DeviceNo) - 1 Then
                    For i1 As Integer = SearchPosInStack + 1 To TopOfFaultWarningStack(DeviceNo) - 1
                        FaultWarningStack(DeviceNo, i1 - 1) = FaultWarningStack(DeviceNo, i1)
                        Dim movedCode As Byte = FaultWarningStack(DeviceNo, i1 - 1)
                        If (movedCode And &H80) = 0 Then
                            ' A recorded slot is updated only when it points at the slot being
                            ' moved, so an older duplicate, whose table entry a later push
                            ' overwrote, leaves that entry untouched.
                            If FaultPosInStack(DeviceNo, movedCode) = i1 Then
                                FaultPosInStack(DeviceNo, movedCode) = i1 - 1
                            End If
                        ElseIf WarningPosInStack(DeviceNo, movedCode And PRE_OPERATION_CANOPEN) = i1 Then
                            WarningPosInStack(DeviceNo, movedCode And PRE_OPERATION_CANOPEN) = i1 - 1
                        End If
                    Next
                End If
                ' Decremented only after the shift, so the loop above runs over the old top.
                TopOfFaultWarningStack(DeviceNo) = TopOfFaultWarningStack(DeviceNo) - 1
            End If
        End If

    End Sub

#End Region 'Faults and Warnings

#Region " Enable / Disable controls for special objects"
    ''' <summary>
    ''' Enables or locks particular cells in every open OD_Communication child window. OD_type
    ''' chooses which object table the window shows, TabControl1.SelectedIndex serves as the device
    ''' number, and OD_type values not handled below leave the window as it is.
    ''' </summary>
    Friend Sub Enable_Disable_OD_SpecialItems(ByVal Enabled As Boolean)
        Dim frmTemp As Form
        For Each frmTemp In MdiChildren

            ' GetType Is compares exact types, so forms derived from OD_Communication are not
            ' matched.
            If frmTemp.GetType Is GetType(OD_Communication) Then
                If DirectCast(frmTemp, OD_Communication).OD_type = 0 Then  '
                    ' Cells 14 and 7 are the profile slots that isODReadable maps to 0x1017 and
                    ' 0x1005.
                    DirectCast(frmTemp, OD_Communication).txtCellValue(14).Enabled = Enabled
                    DirectCast(frmTemp, OD_Communication).txtCellValue(14).ReadOnly = Not Enabled
                    DirectCast(frmTemp, OD_Communication).txtCellValue(7).Enabled = Enabled
                    DirectCast(frmTemp, OD_Communication).txtCellValue(7).ReadOnly = Not Enabled
                ElseIf DirectCast(frmTemp, OD_Communication).OD_type = 2 Then  ' RPDO mapping
                    ' For each RPDO, cell i * 11 holds the entry count, and cells i * 11 up to i *
                    ' 11 + count are switched; with 2 mapped entries in RPDO 1 that is cells 11,
                    ' 12 and 13.
                    For i As Integer = 0 To ConFigDevice.RPDOQty(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex) - 1
                        Dim NumOfDataEach As Byte
                        NumOfDataEach = OD4RPDOMapping(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex, i * 11 + 0).Value4Integer
                        For entryNo As Integer = 0 To NumOfDataEach
                            DirectCast(frmTemp, OD_Communication).txtCellValue(i * 11 + 0 + entryNo).Enabled = Enabled
                            DirectCast(frmTemp, OD_Communication).txtCellValue(i * 11 + 0 + entryNo).ReadOnly = Not Enabled
                        Next
                    Next
                ElseIf DirectCast(frmTemp, OD_Communication).OD_type = 3 Then  ' TPDO communication
                    For i As Integer = 0 To ConFigDevice.TPDOQty(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex) - 1
                        DirectCast(frmTemp, OD_Communication).txtCellValue(i * 3 + 2).Enabled = Enabled   '1800.02
                        DirectCast(frmTemp, OD_Communication).txtCellValue(i * 3 + 2).ReadOnly = Not Enabled        ' TPDO transmision type
                    Next

                ElseIf DirectCast(frmTemp, OD_Communication).OD_type = 4 Then  ' TPDO mapping
                    ' TPDO mapping cells are switched the same way as the RPDO mapping cells,
                    ' using the TPDO count and the TPDO mapping table.
                    For i As Integer = 0 To ConFigDevice.TPDOQty(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex) - 1
                        Dim NumOfDataEach As Byte
                        NumOfDataEach = OD4TPDOMapping(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex, i * 11 + 0).Value4Integer
                        For entryNo As Integer = 0 To NumOfDataEach
                            DirectCast(frmTemp, OD_Communication).txtCellValue(i * 11 + 0 + entryNo).Enabled = Enabled
                            DirectCast(frmTemp, OD_Communication).txtCellValue(i * 11 + 0 + entryNo).ReadOnly = Not Enabled
                        Next
                    Next

                ElseIf DirectCast(frmTemp, OD_Communication).OD_type = 5 Then  ' Manufacturer items
                    ' The cell 1 * 11 + 0 + 56 + i equals 67 + i, which is OD4Mfg slot 66 +
                    ' subindex for subindex i + 1, so each configured TPDO's period cell is
                    ' switched.
                    For i As Integer = 0 To ConFigDevice.TPDOQty(DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex) - 1
                        DirectCast(frmTemp, OD_Communication).txtCellValue(1 * 11 + 0 + 56 + i).Enabled = Enabled
                        DirectCast(frmTemp, OD_Communication).txtCellValue(1 * 11 + 0 + 56 + i).ReadOnly = Not Enabled         ' TPDO period
                    Next
                End If
            End If
        Next

    End Sub

#End Region

#Region "Response to Indication procedure"

#Region "Check the integrity of the received data instead of subroutine CheckIntegrityForReceivingData"
    '
    '* Major variables which need to update is
    '*Debug()()   (0,0 - 64; 0,4 - 160; 1,0 - 96; 1,4 - 192...)
    '*FloatDebug()()
    '
    Private Sub setDebugByRPDO(ByVal DeviceNo As Integer, ByVal RPDO_No As Integer)
        Dim Index As UInt16
        Dim rxData As UInt64
        Dim objectData As UInt32
        Dim PDO_Length As Byte
        Dim DataLength As Byte

        ' Slot 0 of this RPDO's 11-slot mapping record gives the number of mapped entries; with
        ' zero the loop below does nothing.
        Dim MaxSubi As Integer = OD4RPDOMapping(DeviceNo, 11 * RPDO_No + 0).Value4Integer
        Dim SubI As Byte
        ' DataStartPos is a bit offset into rxData and advances by the length of each entry that
        ' is handled.
        Dim DataStartPos As Byte = 0   ' First data start from postion 0

        '
        '* get the length and orginal data of the received RPDO
        '
        PDO_Length = 31 And RxCANOpen_g(DeviceNo)(RPDO_No + 4)(0)
        ' The low five bits of byte 0 of received slot RPDO_No + 4 give the data length, capped at
        ' 8 because rxData holds at most 64 bits.
        If PDO_Length > 8 Then
            PDO_Length = 8
        End If
        ' Data bytes 1 to PDO_Length are assembled with byte 1 as least significant, e.g. bytes 34
        ' 12 AB give &HAB1234.
        rxData = 0
        If PDO_Length > 0 Then
            For i As Integer = PDO_Length - 1 To 0 Step -1
                rxData = (rxData << 8) Or (RxCANOpen_g(DeviceNo)(RPDO_No + 4)(1 + i))
            Next
        End If


        For entryNo As Integer = 1 To MaxSubi
            ' Each mapping entry packs the index in bits 16 to 31, the subindex in bits 8 to 15
            ' and the length in bits in 0 to 7, so &H12340210 means index &H1234, subindex 2, 16
            ' bits.
            objectData = OD4RPDOMapping(DeviceNo, 11 * RPDO_No + entryNo).Value4Integer
            Index = objectData >> 16
            SubI = (objectData >> 8) And &HFF
            DataLength = objectData And &HFF

            If Index = OD4Mfg(DeviceNo, 0).Index Then 'Debugs uint 16
                If SubI <= 32 And SubI > 0 Then
                    ' The mask 2 ^ DataLength - 1 keeps DataLength bits starting at DataStartPos,
                    ' so two 16-bit entries take bits 0 to 15 and then 16 to 31. At 32 bits the
                    ' mask 4294967295 still fits in UInt32. Subindexes 1 to 32 fill Debug elements
                    ' 0 to 31, with the value cut to 16 bits.
                    objectData = (rxData >> DataStartPos) And CUInt(Math.Pow(2, DataLength) - 1)
                    DataStartPos = DataStartPos + DataLength
                    Debug(SubI - 1) = objectData And &HFFFF
                End If

            ElseIf Index = OD4Mfg(DeviceNo, 33).Index Then  'Debugs float

                If SubI <= 32 And SubI > 0 Then
                    ' The extracted bits are split back into bytes, low byte first, and read as a
                    ' Single, which reverses the packing in isODReadable.
                    objectData = (rxData >> DataStartPos) And CUInt(Math.Pow(2, DataLength) - 1)
                    DataStartPos = DataStartPos + DataLength
                    Dim reqByte(3) As Byte
                    reqByte(0) = objectData And &HFF
                    reqByte(1) = (objectData >> 8) And &HFF
                    reqByte(2) = (objectData >> 16) And &HFF
                    reqByte(3) = (objectData >> 24) And &HFF
                    DebugSng(SubI - 1) = BitConverter.ToSingle(reqByte, 0)
                End If

            ElseIf Index = OD4Mfg(DeviceNo, 66).Index Then  'Debugs TPDO period
                ' Period subindexes 1 to 16 are accepted. Their bits are consumed even when the
                ' subindex exceeds this device's TPDOQty, so the entries after it stay aligned.
                If SubI <= 16 And SubI > 0 Then
                    objectData = (rxData >> DataStartPos) And CUInt(Math.Pow(2, DataLength) - 1)
                    DataStartPos = DataStartPos + DataLength
                    objectData = objectData And &HFFFF
                    If SubI <= ConFigDevice.TPDOQty(DeviceNo) Then
                        TPDO_Period(DeviceNo, SubI - 1) = objectData
                        ' This comparison uses the stored value before it is overwritten below, so
                        ' a changed period on a hardware-backed TPDO sets
                        ' SDOIdele_need_ReConfigCANbus; reversing the order would hide the change.
                        If ConFigDevice.TPDOWithHW(DeviceNo, SubI - 1) = True Then
                            If OD4Mfg(DeviceNo, 66 + SubI).Value4Integer <> objectData Then
                                SDOIdele_need_ReConfigCANbus = True
                            End If
                        End If
                        ' Only a changed value updates OD4Mfg and redraws cell 66 + SubI in open
                        ' manufacturer windows (OD_type 5) that show this device.
                        If OD4Mfg(DeviceNo, 66 + SubI).Value4Integer <> objectData Then
                            OD4Mfg(DeviceNo, 66 + SubI).Value4Integer = objectData
                            ' Update the TPDO window
                            Dim frmTemp As Form
                            For Each frmTemp In MdiChildren
                                If frmTemp.GetType Is GetType(OD_Communication) Then
                                    If DirectCast(frmTemp, OD_Communication).OD_type = 5 Then
                                        If DirectCast(frmTemp, OD_Communication).TabControl1.SelectedIndex = DeviceNo Then
                                            DirectCast(frmTemp, OD_Communication).dispay1Item(66 + SubI, OD4Mfg(DeviceNo, 66 + SubI).Type, objectData, "", False)
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                End If
            End If

        Next

    End Sub

#End Region

#End Region

End Class
