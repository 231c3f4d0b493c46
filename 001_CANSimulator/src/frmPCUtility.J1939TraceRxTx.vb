Partial Public Class frmPCUtility
    Inherits Form

    ' ----------------------------------------------------------------------------------------------------
    ' ----------------------------------------------------------------------------------------------------


    ' =====================================================================================================
    ' Return -1 : The CANID(J1939) is NOT what the device needed   
    ' Return #  : No, needed J1939-CANID saved at [RxMessageData] Array
    Private Function InsertToOrderArray4J1939_received(ByVal DeviceNo As Integer, ByVal Qty As Integer, _
                                                                  ByVal CANID As UInteger, _
                                                                  ByVal DLC As Byte, ByVal DataArray() As Byte, _
                                                                  ByVal RTR As Boolean, ByVal timestamp As UInteger) As Integer
        Dim MatchCANID As Boolean = False
        Dim insert_loc, indexH, indexL, indexM As Integer

        ' A. DESTINATION-ADDRESS field
        '               (29-bit ext = 28-bit Priority-DP-PF-DA-SA | 11-bit standard = 10-bit Priority-DP-PF | 8- bit Data-length)
        ' [Priority: b28~26 |DP:b25 | PF:b24~17 |DA:b16~8 | SA:b7~0 |], (DP:b25=0)
        '       Bit 29 (Extension-Flag): MUST be 0 if CAN-Frame is J1939/29-bit, otherwise it is J1939/11-bi format
        '       Bit 30 is already Go-into combine binary CAN-file data
        If (CANID And &H40000000) Then      ' Boradcast message (PDU2 format PF>= 240)
            ' PF 240 to 255 is the broadcast (PDU2) range, so the DA test is skipped.
            If (((CANID >> 16) And 255) >= 240) Then   ' J1939 Standard (PF=240~255)
                MatchCANID = True
            Else                                        ' (PF=239, Can be specified by user dealer)
                ' PF below 240: bits 15 to 8 hold the destination address. Accept this device's
                ' address or the global address 255.
                If (((CANID >> 8) And 255) = ConFigDevice.J1939Addr(DeviceNo)) Or (((CANID >> 8) And 255) = 255) Then ' [DeviceID] only or [BoardCast] message
                    MatchCANID = True
                End If
                If ((CANID And &H1FFFFFF) = &HEF00FE) Then ' device need receive 0XEF00FE, which is "go Programming"
                    MatchCANID = True
                End If

            End If
        End If

        '-----------------------------------------------------------------------------------------------------------------
        If Not MatchCANID Then
            ' A rejected frame is not stored and not logged.
            Return (-1)
        End If

        ' Keeps bits 8 to 24 (DP, PF, DA) and drops the source address and priority, so a slot
        ' matches from any sender. Example: 0x18FEF100 becomes 0x00FEF100.
        Dim temp_CANID As UInteger = (CANID And &H1FFFF00)
        If ((CANID And &H1FFFFFF) = &HEF00FE) Then
            ' Slot 0 is fixed for 0xEF00FE, and slot 1 for any other PF=0xEF frame with DA=0x00.
            ' The search never visits either slot.
            put_RxCANFrame_g_fromRxCANID(DeviceNo, 0, CANID And &H1FFFFFFF, DLC, DataArray, RTR)
        ElseIf (temp_CANID = &HEF0000) Then
            put_RxCANFrame_g_fromRxCANID(DeviceNo, 1, CANID And &H1FFFFFFF, DLC, DataArray, RTR)
        Else

            ' -----------------------------------------------------------------------------------------------------------------
            indexL = 2 ' define the start Index of first variable 
            ' Slots 2 to 9 are found by binary search. RxCANID_order(DeviceNo) must list these
            ' slot numbers sorted by RxCANID4J1939 in descending order, because a larger ID moves
            ' indexH down.
            indexH = 9 ' define the End index of last variable
            Do
                indexM = (indexL + indexH) \ 2

                If ((ConFigDevice.RxCANID4J1939(DeviceNo, RxCANID_order(DeviceNo)(indexM)) = temp_CANID)) Then
                    put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(indexM), CANID And &H1FFFFFFF, DLC, DataArray, RTR)
                    Exit Do
                ElseIf (temp_CANID > ConFigDevice.RxCANID4J1939(DeviceNo, RxCANID_order(DeviceNo)(indexM))) Then
                    indexH = indexM
                Else    ' less than the CANID-Tx which is saved at [ConFigDevice.RxCANID4J1939()]
                    indexL = indexM
                End If

                ' If indexL = indexM, can NOT incremental one because the element RxCANID_order(indexL) may be equal to the CANID fame recived
                If (indexL = indexH) Then
                    Exit Do
                ElseIf ((indexL + 1) = indexH) Then
                    ' The bounds are never narrowed past indexM, so when they sit next to each
                    ' other the upper one is tested directly.
                    If (ConFigDevice.RxCANID4J1939(DeviceNo, RxCANID_order(DeviceNo)(indexL + 1)) = temp_CANID) Then
                        put_RxCANFrame_g_fromRxCANID(DeviceNo, RxCANID_order(DeviceNo)(indexL + 1), CANID And &H1FFFFFFF, DLC, DataArray, RTR)
                        Exit Do
                    ElseIf (ConFigDevice.RxCANID4J1939(DeviceNo, RxCANID_order(DeviceNo)(indexL)) <> temp_CANID) Then
                        ' Neither neighbour matches, so no slot gets this frame. It is still
                        ' logged below.
                        Exit Do
                    End If
                End If
            Loop
        End If
        ' ========================================================================================================
        Dim ret As Integer

        ' The transmit path logs under the same lock, so received and sent entries are added one
        ' at a time.
        SyncLock (TxRxDisplaySyncLock)
            ret = InsertToOrderArray4J1939_Common(DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock

        Return (ret)

    End Function

    ' Return -1 : The CANID(J1939) is NOT what the device needed   
    ' Return #  : No, needed J1939-CANID saved at [TxMessageData] Array
    Private Function InsertToOrderArray4J1939_Transmit(ByVal DeviceNo As Integer, ByVal Qty As Integer, _
                                                       ByVal CANID As UInteger, ByVal DLC As Byte, ByVal DataArray() As Byte, _
                                                       ByVal RTR As Boolean, ByVal timestamp As UInteger) As Integer
        Dim ret As Integer

        ' Bit 29 marks the logged transmit frame as a 29-bit frame.
        CANID = CANID Or (1 << 29) ' set my extend flags

        SyncLock (TxRxDisplaySyncLock)
            ret = InsertToOrderArray4J1939_Common(DeviceNo, Qty, CANID, DLC, DataArray, RTR, timestamp)
        End SyncLock
        Return (ret)
    End Function

    ' -----------------------------------------------------------------------------------------------------------


End Class
