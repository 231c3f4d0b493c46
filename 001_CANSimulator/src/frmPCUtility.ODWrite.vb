' Validates and applies one write to a device's simulated CANopen object dictionary, addressed by
' index and sub-index. The function maps each index range to a slot in one of several per-device
' flat tables (communication profile, RPDO/TPDO communication and mapping, and manufacturer blocks
' located through OD4Mfg). It then checks the slot's RO flag and value ranges, masks the value to
' the slot's type width, and stores it. Some writes also update global runtime state: the sync ID,
' heartbeat period, PDO sync and enable flags, prepared TPDO frames and TPDO periods. Accepted PDO
' writes also refresh any open OD_Communication MDI child showing that device.
Imports System.Runtime.InteropServices


Imports CANSimulator.ParseScript
Imports Dataweb.NShape.Advanced
Imports VB = Microsoft.VisualBasic
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Data.SqlClient

Partial Public Class frmPCUtility
    Inherits Form

    ''' <summary>
    ''' Returns True only when a value was stored. WriteValue is passed ByVal, so the masking below
    ''' changes only the local copy. SDOIdle_need_Reconfig is only ever set to True here and never
    ''' cleared, so it stays set across calls unless the caller resets it before each call.
    ''' </summary>
    Private Function isODWriteable(DeviceNo As Integer,
                         Index As Integer, subIndex As Integer,
                         WriteValue As UInteger,
                         ByRef SDOIdle_need_Reconfig As Boolean) As Boolean

        ' Every Exit Function below leaves this False. An Index that matches none of the branches
        ' also returns False and changes nothing.
        isODWriteable = False
        If DeviceNo >= ConFigDevice.DeviceQty Then Exit Function


        ' 0x1000 and 0x1001 take slots 0 and 1 of OD4CommunicationProfile, and both accept only
        ' sub-index 0.
        If (Index >= &H1000) AndAlso (Index <= &H1001) Then
            If subIndex <> 0 Then Exit Function
            If OD4CommunicationProfile(DeviceNo, Index - &H1000).RO Then Exit Function

            ' 8-bit types keep the low byte and 16-bit types keep the low 16 bits; REAL32, STRING7
            ' and DOMAIN pass through unchanged. For example, 0x1234 written to an UNSIGN8 slot is
            ' stored as 0x34, and the function still returns True. The same masking is repeated in
            ' every branch below.
            Select Case OD4CommunicationProfile(DeviceNo, Index - &H1000).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select
            OD4CommunicationProfile(DeviceNo, Index - &H1000).Value4Integer = WriteValue
            isODWriteable = True


        ElseIf (Index = &H1003) Then
            'Pre-Defined Error Field 
            If subIndex < 0 Then Exit Function
            If subIndex > 4 Then Exit Function

            ' Sub-indices 0 to 4 of 0x1003 sit in slots 2 to 6, so sub-index 3 lands in slot 5. A
            ' writable slot stores the masked value like any other entry.
            If OD4CommunicationProfile(DeviceNo, 2 + subIndex).RO = False Then 'Array OK

                isODWriteable = True

                Select Case OD4CommunicationProfile(DeviceNo, 2 + subIndex).Type
                    Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                    Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                    Case OD_Type_Struct.REAL32
                    Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                    Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                    Case OD_Type_Struct.STRING7
                    Case OD_Type_Struct.DOMAIN
                End Select

                OD4CommunicationProfile(DeviceNo, 2 + subIndex).Value4Integer = WriteValue

            Else
                ' subIndex converts to Boolean, so any nonzero sub-index exits here, and so does
                ' any nonzero value on the next line. A read-only 0x1003 entry therefore accepts
                ' only the value 0 written to sub-index 0.
                If subIndex Then Exit Function
                If WriteValue Then Exit Function

                isODWriteable = True


                ' Writing 0 is stored in slot 2 and then clears every fault and warning input of
                ' this device. Other devices keep their inputs.
                OD4CommunicationProfile(DeviceNo, 2 + subIndex).Value4Integer = WriteValue

                If ConFigDevice.FaultQty > 0 Then
                    For i = 0 To ConFigDevice.FaultQty - 1
                        FaultInput_g(DeviceNo, i) = False
                    Next
                End If
                If ConFigDevice.WarningQty > 0 Then
                    For j = 0 To ConFigDevice.WarningQty - 1
                        WarningInput_g(DeviceNo, j) = False
                    Next
                End If


            End If


        ElseIf (Index >= &H1005) AndAlso (Index <= &H1006) Then
            If subIndex <> 0 Then Exit Function
            ' 0x1005 and 0x1006 use slots 7 and 8.
            If OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).RO Then Exit Function

            isODWriteable = True

            Select Case OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select

            ' The stored value is compared before it is overwritten further down. Moving the store
            ' above this check would hide the change, and the sync ID and reconfiguration flag
            ' would never be updated.
            If Index = &H1005 Then
                If OD4CommunicationProfile(DeviceNo, 7).Value4Integer <> WriteValue Then
                    SDOIdle_need_Reconfig = True
                    CANOpen_SyncID = WriteValue
                End If
            End If

            OD4CommunicationProfile(DeviceNo, Index - &H1005 + 7).Value4Integer = WriteValue


        ElseIf (Index >= &H1008) AndAlso (Index <= &H100A) Then
            If subIndex <> 0 Then Exit Function
            ' 0x1008 to 0x100A use slots 9 to 11.
            If OD4CommunicationProfile(DeviceNo, Index - &H1008 + 9).RO Then Exit Function

            isODWriteable = True

            Select Case OD4CommunicationProfile(DeviceNo, Index - &H1008 + 9).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select

            OD4CommunicationProfile(DeviceNo, Index - &H1008 + 9).Value4Integer = WriteValue

        ElseIf (Index >= &H100C) AndAlso (Index <= &H100D) Then
            If subIndex <> 0 Then Exit Function
            ' 0x100C and 0x100D use slots 12 and 13.
            If OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).RO Then Exit Function

            isODWriteable = True

            Select Case OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select

            OD4CommunicationProfile(DeviceNo, Index - &H100C + 12).Value4Integer = WriteValue

        ElseIf (Index = &H1017) Then
            If subIndex <> 0 Then Exit Function
            If OD4CommunicationProfile(DeviceNo, 14).RO Then Exit Function

            isODWriteable = True
            ' The range check runs before masking, so an oversized value is rejected rather than
            ' truncated. For example, 0x10005 fails here instead of being stored as 5.
            If WriteValue > &HFFFF Then isODWriteable = False

            Select Case OD4CommunicationProfile(DeviceNo, 14).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select


            If isODWriteable Then
                ' HeartBeat_Period and the reconfiguration flag change only when the masked value
                ' differs from the stored one. Rewriting the same period has no side effect.
                If OD4CommunicationProfile(DeviceNo, 14).Value4Integer <> WriteValue Then
                    SDOIdle_need_Reconfig = True
                    HeartBeat_Period(DeviceNo) = WriteValue
                End If

                OD4CommunicationProfile(DeviceNo, 14).Value4Integer = WriteValue
            End If

        ElseIf (Index = &H1018) Then
            If subIndex < 0 Then Exit Function
            If subIndex > 4 Then Exit Function
            ' Sub-indices 0 to 4 of 0x1018 use slots 15 to 19.
            If OD4CommunicationProfile(DeviceNo, 15 + subIndex).RO Then Exit Function

            isODWriteable = True

            Select Case OD4CommunicationProfile(DeviceNo, 15 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select

            OD4CommunicationProfile(DeviceNo, 15 + subIndex).Value4Integer = WriteValue


        ElseIf (Index >= &H1400) AndAlso (Index < &H1400 + ConFigDevice.RPDOQty(DeviceNo)) Then
            ' The range covers only the RPDOs this device has (RPDOQty). Each RPDO owns three
            ' consecutive slots for sub-indices 0 to 2, so 0x1402 sub-index 1 maps to slot 2*3+1 =
            ' 7.
            If subIndex < 0 Then Exit Function
            If subIndex > 2 Then Exit Function

            If OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).RO = False Then

                isODWriteable = True

                ' The transmission type accepts 0 to 240, 254 and 255. Values above 255 and values
                ' from 241 to 253 are refused.
                If subIndex = 2 Then
                    If WriteValue > 255 Then
                        isODWriteable = False
                    Else
                        If WriteValue >= 241 AndAlso WriteValue <= 253 Then isODWriteable = False
                    End If

                End If


                Select Case OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Type
                    Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                    Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                    Case OD_Type_Struct.REAL32
                    Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                    Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                    Case OD_Type_Struct.STRING7
                    Case OD_Type_Struct.DOMAIN
                End Select


                If isODWriteable Then

                    ' Only a change of sub-index 2 updates the sync settings. A value of 240 or
                    ' less makes the RPDO synchronous with that count, for example 10 gives
                    ' RPDO_SyncQty 10. The only other values that get here, 254 and 255, turn sync
                    ' off and reset the count to 0.
                    If (subIndex = 2) AndAlso (OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Value4Integer <> WriteValue) Then
                        If WriteValue <= 240 Then
                            RPDO_Sync(DeviceNo, Index - &H1400) = True
                            RPDO_SyncQty(DeviceNo, Index - &H1400) = WriteValue
                        Else
                            RPDO_Sync(DeviceNo, Index - &H1400) = False
                            RPDO_SyncQty(DeviceNo, Index - &H1400) = 0
                        End If
                    End If


                    OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Value4Integer = WriteValue


                    ' Only OD_Communication windows of kind 1 that are showing this device's tab
                    ' are redrawn. Other views pick up the change when they next read the table.
                    For Each ChildForm As Form In Me.MdiChildren
                        If ChildForm.GetType Is GetType(OD_Communication) Then
                            Dim Address As Integer
                            With CType(ChildForm, OD_Communication)
                                Dim DeviceNo_R As Integer 'Display No
                                DeviceNo_R = DeviceNo
                                If .OD_type = 1 Then
                                    If .TabControl1.SelectedIndex = DeviceNo_R Then
                                        Address = (Index - &H1400) * 3 + subIndex
                                        ' The last argument is True for every sub-index except 2,
                                        ' the transmission type.
                                        .dispay1Item(Address, OD4RPDOCom(DeviceNo, Address).Type, WriteValue, "", IIf(subIndex = 2, False, True))
                                    End If
                                End If
                            End With

                        End If
                    Next
                End If

            ElseIf subIndex = 1 AndAlso (OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + 1).Value4Integer And 2047) = (WriteValue And 2047) AndAlso
                (OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + 1).Value4Integer And &H80000000) <> (WriteValue And &H80000000) Then

                ' A read-only COB-ID still accepts a write when its low 11 bits (the ID) stay the
                ' same and bit 31 flips. Only the enable bit can be toggled that way, and any
                ' other read-only RPDO entry returns False.
                isODWriteable = True

                ' The value is stored without type masking, and the enable flag below follows bit
                ' 31.
                OD4RPDOCom(DeviceNo, (Index - &H1400) * 3 + subIndex).Value4Integer = WriteValue

                ' Bit 31 clear enables the RPDO and bit 31 set disables it, as for a TPDO.
                If (WriteValue And &H80000000) = 0 Then
                    RPDO_Enabled_By_TransmitType(DeviceNo, Index - &H1400) = True
                Else
                    RPDO_Enabled_By_TransmitType(DeviceNo, Index - &H1400) = False
                End If

                For Each ChildForm As Form In Me.MdiChildren
                    If ChildForm.GetType Is GetType(OD_Communication) Then
                        Dim Address As Integer
                        With CType(ChildForm, OD_Communication)
                            If .OD_type = 1 Then
                                If .TabControl1.SelectedIndex = DeviceNo Then
                                    Address = (Index - &H1400) * 3 + subIndex
                                    .dispay1Item(Address, OD4RPDOCom(DeviceNo, Address).Type, WriteValue, "", IIf(subIndex = 2, False, True))
                                End If
                            End If
                        End With

                    End If
                Next
            End If


        ElseIf (Index >= &H1600) AndAlso (Index < &H1600 + ConFigDevice.RPDOQty(DeviceNo)) Then
            ' A mapping cannot be edited while its RPDO's COB-ID has bit 31 clear and the device's
            ' state value is 5. If the PDO is disabled (bit 31 set), the state is not checked.
            If (OD4RPDOCom(DeviceNo, (Index - &H1600) * 3 + 1).Value4Integer And &H80000000UI) = 0 Then
                If State4J1939OrCANOpen(DeviceNo) = 5 Then
                    Exit Function
                End If
            End If

            ' Each mapping owns 11 slots: sub-index 0 holds the entry count, followed by ten
            ' mapping entries. Writes through this branch keep that count at 10 or less.
            Dim MaxCell As Byte = OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11).Value4Integer
            If subIndex < 0 Then Exit Function
            ' Entries beyond the current count are refused. With a count of 2, sub-index 3 of
            ' 0x1601 (slot 14) is rejected until sub-index 0 is raised.
            If subIndex > MaxCell Then Exit Function

            ' A read-only slot leaves the result False but still falls through to masking. Nothing
            ' is stored, because the store below is guarded.
            If OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).RO Then
            Else
                isODWriteable = True

            End If

            If subIndex = 0 Then
                If WriteValue > 10 Then isODWriteable = False
            End If

            Select Case OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select


            If isODWriteable Then
                ' Changing the mapping sets no runtime flags. Only the table and any kind-2 view
                ' of this device are updated.
                OD4RPDOMapping(DeviceNo, (Index - &H1600) * 11 + subIndex).Value4Integer = WriteValue

                For Each ChildForm As Form In Me.MdiChildren
                    If ChildForm.GetType Is GetType(OD_Communication) Then
                        Dim Address As Integer
                        With CType(ChildForm, OD_Communication)
                            Dim DeviceNo_R As Integer 'Display No
                            DeviceNo_R = DeviceNo
                            If .OD_type = 2 Then
                                If .TabControl1.SelectedIndex = DeviceNo_R Then
                                    Address = (Index - &H1600) * 11 + subIndex
                                    .dispay1Item(Address, OD4RPDOMapping(DeviceNo, Address).Type, WriteValue, "", False)
                                End If
                            End If
                        End With

                    End If
                Next
            End If


        ElseIf (Index >= &H1800&) AndAlso (Index < &H1800& + ConFigDevice.TPDOQty(DeviceNo)) Then
            ' TPDOs use the same three-slot layout as RPDOs, within the range set by TPDOQty.
            If subIndex < 0 Then Exit Function
            If subIndex > 2 Then Exit Function

            If OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).RO = False Then

                isODWriteable = True

                ' The transmission type accepts 0, 1 and 252 to 255. Values from 2 to 251 and
                ' values above 255 are refused.
                If subIndex = 2 Then
                    If WriteValue > 255 Then
                        isODWriteable = False
                    Else
                        If WriteValue >= 2 AndAlso WriteValue <= 251 Then
                            isODWriteable = False
                            If ConFigDevice.TPDOWithHW(DeviceNo, Index - &H1800&) Then
                                If WriteValue = 252 OrElse WriteValue = 253 Then
                                    isODWriteable = False
                                End If
                            End If

                        End If
                    End If

                ElseIf subIndex = 1 Then
                    ' A writable COB-ID can be changed only for TPDOs flagged TPDOWithHW. For the
                    ' others the whole write is refused, even one that only flips bit 31.
                    If Not ConFigDevice.TPDOWithHW(DeviceNo, Index - &H1800&) Then isODWriteable = False
                End If

            ElseIf subIndex = 1 AndAlso (OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + 1).Value4Integer And 2047) = (WriteValue And 2047) AndAlso
                (OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + 1).Value4Integer And &H80000000) <> (WriteValue And &H80000000) Then
                ' As with RPDOs, a read-only COB-ID accepts a write that keeps the 11-bit ID and
                ' flips bit 31. That write then goes through the same COB-ID handling below as a
                ' normal write.
                isODWriteable = True
            End If

            Select Case OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select


            If isODWriteable Then

                ' If the COB-ID changed, the new ID (low 11 bits) replaces the configured TPDO ID
                ' and requests reconfiguration.
                If subIndex = 1 Then 'COB-ID
                    If OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Value4Integer <> WriteValue Then
                        SDOIdle_need_Reconfig = True
                        ConFigDevice.TPDO(DeviceNo, Index - &H1800) = WriteValue And 2047
                        If Not TxCANOpen_g(DeviceNo) Is Nothing Then
                            ' The prepared frame for this TPDO sits 3 entries after the TPDO
                            ' number. The ID is split into bits 7 to 10 and the low 7 bits. For
                            ' example, ID 0x181 gives element 0 = 3 and element 1 = 1.
                            TxCANOpen_g(DeviceNo)(Index - &H1800 + 3)(0) = (ConFigDevice.TPDO(DeviceNo, Index - &H1800) >> 7) And &HF
                            TxCANOpen_g(DeviceNo)(Index - &H1800 + 3)(1) = ConFigDevice.TPDO(DeviceNo, Index - &H1800) And &HC07F
                        End If

                        ' Bit 31 set disables and bit 31 clear enables, as for an RPDO. It
                        ' changes only when the COB-ID value changed.
                        If (WriteValue And &H80000000) Then
                            TPDO_Enabled_By_TransmitType(DeviceNo, Index - &H1800) = False
                        Else
                            TPDO_Enabled_By_TransmitType(DeviceNo, Index - &H1800) = True
                        End If
                    End If
                ElseIf subIndex = 2 Then
                    ' Reconfiguration and the global TPDO_Sync flag change only when the
                    ' transmission type crosses 253. For example, 255 to 1 turns sync on, while 1
                    ' to 0 changes neither.
                    If (OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Value4Integer < 253 AndAlso WriteValue >= 253) OrElse
                        (OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Value4Integer >= 253 AndAlso WriteValue < 253) Then

                        SDOIdle_need_Reconfig = True
                        TPDO_Sync = VB.IIf(WriteValue < 253, True, False)
                    End If

                    ' This loop runs on every accepted sub-index 2 write, using the current global
                    ' TPDO_Sync. It converts every other TPDO of every device to the matching
                    ' mode; the TPDO being written is skipped and stored afterwards.
                    For i = 0 To ConFigDevice.DeviceQty - 1
                        For j = 0 To ConFigDevice.TPDOQty(i) - 1
                            If i <> DeviceNo OrElse j <> Index - &H1800 Then
                                ' In sync mode, 253 becomes 252, 254 becomes 0 and 255 becomes 1.
                                ' Any other value is left as it is.
                                If TPDO_Sync Then
                                    If OD4TPDOCom(i, j * 3 + 2).Value4Integer = 253 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 252
                                    ElseIf OD4TPDOCom(i, j * 3 + 2).Value4Integer = 254 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 0
                                    ElseIf OD4TPDOCom(i, j * 3 + 2).Value4Integer = 255 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 1
                                    End If
                                Else
                                    ' Out of sync mode, 0 becomes 254, 1 to 240 become 255 and 252
                                    ' becomes 253. 253 and values above 253 stay as they are.
                                    If OD4TPDOCom(i, j * 3 + 2).Value4Integer = 0 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 254
                                    ElseIf OD4TPDOCom(i, j * 3 + 2).Value4Integer <= 240 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 255
                                    ElseIf OD4TPDOCom(i, j * 3 + 2).Value4Integer = 252 Then
                                        OD4TPDOCom(i, j * 3 + 2).Value4Integer = 253
                                    End If
                                End If
                            End If
                        Next
                    Next
                End If


                ' The target entry is stored only after the comparisons above have read its old
                ' value.
                OD4TPDOCom(DeviceNo, (Index - &H1800) * 3 + subIndex).Value4Integer = WriteValue

                For Each ChildForm As Form In Me.MdiChildren
                    If ChildForm.GetType Is GetType(OD_Communication) Then
                        Dim Address As Integer
                        Dim DeviceNoC As Byte
                        With CType(ChildForm, OD_Communication)
                            ' Each view is checked against the device shown on its selected tab.
                            DeviceNoC = .TabControl1.SelectedIndex
                            If .OD_type = 3 Then
                                If DeviceNoC = DeviceNo Then
                                    Address = (Index - &H1800) * 3 + subIndex
                                    .dispay1Item(Address, OD4TPDOCom(DeviceNoC, Address).Type, WriteValue, "", IIf(subIndex = 2, False, True))

                                    ' A transmission type write may have rewritten other TPDOs
                                    ' through the loop above, so their transmit types are redrawn
                                    ' too, both on this device and on a view showing another
                                    ' device.
                                    If subIndex = 2 Then
                                        'Refresh other TPDO transmit type
                                        For i = 0 To ConFigDevice.TPDOQty(DeviceNoC) - 1
                                            If i <> Index - &H1800 Then
                                                .dispay1Item(i * 3 + subIndex, OD4TPDOCom(DeviceNoC, i * 3 + subIndex).Type, OD4TPDOCom(DeviceNoC, i * 3 + subIndex).Value4Integer, "", IIf(subIndex = 2, False, True))
                                            End If
                                        Next
                                    End If

                                Else

                                    If subIndex = 2 Then
                                        'Refresh other TPDO transmit type
                                        For i = 0 To ConFigDevice.TPDOQty(DeviceNoC) - 1
                                            If i <> Index - &H1800 Then
                                                .dispay1Item(i * 3 + subIndex, OD4TPDOCom(DeviceNoC, i * 3 + subIndex).Type, OD4TPDOCom(DeviceNoC, i * 3 + subIndex).Value4Integer, "", IIf(subIndex = 2, False, True))
                                            End If
                                        Next

                                    End If

                                End If

                            End If

                        End With
                    End If
                Next


            End If

        ElseIf (Index >= &H1A00&) AndAlso (Index < &H1A00& + ConFigDevice.TPDOQty(DeviceNo)) Then
            ' Same guard as the RPDO mappings: the TPDO's COB-ID with bit 31 clear, together with
            ' state value 5, blocks mapping edits.
            If (OD4TPDOCom(DeviceNo, (Index - &H1A00) * 3 + 1).Value4Integer And &H80000000UI) = 0 Then
                If State4J1939OrCANOpen(DeviceNo) = 5 Then
                    Exit Function
                End If
            End If

            ' The layout matches the RPDO mappings: 11 slots per TPDO, with sub-index 0 as the
            ' count and entries above the count rejected.
            Dim MaxCell As Byte = OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11).Value4Integer
            If subIndex < 0 Then Exit Function
            If subIndex > MaxCell Then Exit Function
            ' Sub-index 0 (the count) is capped at 10, matching the ten entry slots.
            If OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).RO = False Then
                isODWriteable = True
                If subIndex = 0 Then
                    If WriteValue > 10 Then isODWriteable = False
                End If
            End If

            Select Case OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
            End Select

            If isODWriteable Then
                OD4TPDOMapping(DeviceNo, (Index - &H1A00) * 11 + subIndex).Value4Integer = WriteValue
                For Each ChildForm As Form In Me.MdiChildren
                    If ChildForm.GetType Is GetType(OD_Communication) Then
                        Dim Address As Integer
                        With CType(ChildForm, OD_Communication)
                            If .OD_type = 4 Then
                                If .TabControl1.SelectedIndex = DeviceNo Then
                                    Address = (Index - &H1A00) * 11 + subIndex
                                    ' Only OD_Communication views of kind 4 showing this device
                                    ' are redrawn.
                                    .dispay1Item(Address, OD4TPDOMapping(DeviceNo, Address).Type, WriteValue, "", False)
                                End If
                            End If
                        End With

                    End If
                Next
            End If

        ElseIf (Index = OD4Mfg(DeviceNo, 0).Index) Then
            ' The first manufacturer block holds sub-indices 0 to 32 in slots 0 to 32. The index
            ' it answers to is read from slot 0 of OD4Mfg for this device.
            If subIndex < 0 Then Exit Function
            If subIndex > 32 Then Exit Function
            If OD4Mfg(DeviceNo, subIndex).RO = False Then
                isODWriteable = True
                If subIndex > 0 Then
                    If WriteValue > 65535 Then isODWriteable = False
                End If
            End If

            ' The value is cut to 16 bits regardless of type. Sub-index 0 is not range checked, so
            ' a value such as 0x12345 is stored as 0x2345.
            WriteValue = WriteValue And 65535

            If isODWriteable Then
                OD4Mfg(DeviceNo, subIndex).Value4Integer = WriteValue

            End If

        ElseIf (Index = OD4Mfg(DeviceNo, 33).Index) Then
            ' The second block starts at slot 33. Sub-index 0 is capped at 32.
            If subIndex < 0 Then Exit Function
            If subIndex > 32 Then Exit Function
            If OD4Mfg(DeviceNo, 33 + subIndex).RO = False Then

                isODWriteable = True
                If subIndex = 0 Then
                    If WriteValue > 32 Then isODWriteable = False
                End If
            End If

            ' The 32 bits are laid out low byte first and reinterpreted as a Single. On a
            ' little-endian machine, 0x3F800000 is stored as 1.0.
            Dim buf() As Byte
            ReDim buf(3)
            buf(0) = WriteValue And 255
            buf(1) = (WriteValue >> 8) And 255
            buf(2) = (WriteValue >> 16) And 255
            buf(3) = (WriteValue >> 24) And 255

            If isODWriteable Then
                OD4Mfg(DeviceNo, 33 + subIndex).Value4Single = BitConverter.ToSingle(buf, 0)

            End If

        ElseIf (Index = OD4Mfg(DeviceNo, 66).Index) Then
            ' The third block starts at slot 66. Sub-index n, from 1 to TPDOQty, holds the period
            ' of TPDO n-1.
            If subIndex < 0 Then Exit Function
            If subIndex > ConFigDevice.TPDOQty(DeviceNo) Then Exit Function
            If OD4Mfg(DeviceNo, 66 + subIndex).RO = False Then
                isODWriteable = True
                If WriteValue > 65535 Then isODWriteable = False
            End If

            Select Case OD4Mfg(DeviceNo, 66 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
            End Select

            If isODWriteable Then
                If subIndex > 0 Then
                    If OD4Mfg(DeviceNo, 66 + subIndex).Value4Integer <> WriteValue Then
                        ' A changed period updates TPDO_Period immediately. Reconfiguration is
                        ' requested only when the TPDO is flagged TPDOWithHW.
                        TPDO_Period(DeviceNo, subIndex - 1) = WriteValue
                        If ConFigDevice.TPDOWithHW(DeviceNo, subIndex - 1) Then SDOIdle_need_Reconfig = True
                    End If
                End If
                OD4Mfg(DeviceNo, 66 + subIndex).Value4Integer = WriteValue
            End If

        ElseIf (Index = OD4Mfg(DeviceNo, 83).Index) Then
            ' The fourth block starts at slot 83, and its sub-indices run up to DinQty. Values are
            ' masked to the slot's type with no range check.
            If subIndex < 0 Then Exit Function
            If subIndex > ConFigDevice.DinQty Then Exit Function
            If OD4Mfg(DeviceNo, 83 + subIndex).RO = False Then isODWriteable = True

            Select Case OD4Mfg(DeviceNo, 83 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
            End Select

            If isODWriteable Then
                OD4Mfg(DeviceNo, 83 + subIndex).Value4Integer = WriteValue

            End If

        ElseIf (Index = OD4Mfg(DeviceNo, 94).Index) Then
            ' The fifth block starts at slot 94, and its sub-indices run up to AnalogInputQty.
            If subIndex < 0 Then Exit Function
            If subIndex > ConFigDevice.AnalogInputQty Then Exit Function
            If OD4Mfg(DeviceNo, 94 + subIndex).RO = False Then isODWriteable = True

            Dim buf() As Byte
            Select Case OD4Mfg(DeviceNo, 94 + subIndex).Type
                Case OD_Type_Struct.UNSIGN8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.UNSIGN16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.REAL32
                Case OD_Type_Struct.INTEGER8 : WriteValue = WriteValue And &HFF
                Case OD_Type_Struct.INTEGER16 : WriteValue = WriteValue And &HFFFF
                Case OD_Type_Struct.STRING7
                Case OD_Type_Struct.DOMAIN
                    ' A DOMAIN slot also receives the value reinterpreted as a Single, built the
                    ' same way as in the second block.
                    ReDim buf(3)
                    buf(0) = WriteValue And 255
                    buf(1) = (WriteValue >> 8) And 255
                    buf(2) = (WriteValue >> 16) And 255
                    buf(3) = (WriteValue >> 24) And 255
                    If isODWriteable Then
                        OD4Mfg(DeviceNo, 94 + subIndex).Value4Single = BitConverter.ToSingle(buf, 0)
                    End If
            End Select

            ' The integer form is stored for every type, so a DOMAIN slot ends up holding both the
            ' raw bits and the Single.
            If isODWriteable Then OD4Mfg(DeviceNo, 94 + subIndex).Value4Integer = WriteValue

        End If


    End Function

End Class
