' Keeps a table for each device of the distinct J1939 frames seen, with each frame's latest
' payload, last arrival time, interval since the previous arrival and arrival count. Each call
' takes one received frame and builds a sort key from its identifier; for three PDU formats the
' key also includes the first data byte. It then binary-searches a key array for that device,
' which is held in descending order. A known key updates its frame-table column in place. A new
' key takes the next free frame-table column, recorded in index4MyFixedTraceDataJ1939, and is
' inserted into the key array at its sorted place, so the frame table itself only grows by
' appending.
Imports Dataweb.NShape
Imports Dataweb.NShape.Commands
Imports Dataweb.NShape.Controllers
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.GeneralShapes
Imports Dataweb.NShape.Layouters
Imports System.IO.Ports
Imports CANCtrl

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form


#Region " Form DLL FUNCTION "

#End Region

#Region " Form GLOBAL VARIABLES "


#End Region


    ''' <summary>
    ''' Records one frame for device DeviceNo and returns the frame-table column that now holds it.
    ''' Qty must be the number of keys already stored in MyAllFixedTraceDataCANID_order(DeviceNo),
    ''' because the search reads entries 0 to Qty-1. Qty=0 rebuilds both tables for that device.
    ''' DataArray must hold at least DLC bytes, and only the first eight are ever stored.
    ''' </summary>
    Private Function InsertToOrderArray4J1939_Common(DeviceNo As Integer, Qty As Integer, CANID As UInt32, DLC As Byte, DataArray() As Byte, RTR As Boolean, timestamp As UInt32) As Integer
        ' i and j are the search bounds over key positions. They start at the first (largest) and
        ' last (smallest) stored key.
        Dim i As Integer = 0
        Dim j As Integer = Qty - 1
        Dim GetQty As Integer
        Dim SearchIndex As Integer
        ' The key is the 32-bit CANID shifted left eight bits, which leaves the low byte free for
        ' a data byte. Keys of different identifiers therefore never collide.
        Dim CANIDKey As ULong
        Dim k As Integer

        ' The mask keeps the PDU format byte and the two bits above it, and ignores priority, PDU
        ' specific and source address. Example: &H18EC00F9 shifted right eight gives &H18EC00,
        ' which masks to &HEC00 and takes the second branch. For these three formats, frames with
        ' the same identifier but a different first data byte are tracked as separate entries.
        If ((CANID >> 8) And &H3FF00) = &HE800 Then
            If DLC <> 0 Then
                ' Example: &H18EC00F9 with first byte &H10 gives key &H18EC00F910. With DLC 0 the
                ' key equals that of a frame whose first byte is 0.
                CANIDKey = (CULng(CANID) << 8) + DataArray(0)
            Else
                CANIDKey = (CULng(CANID) << 8)
            End If
        ElseIf ((CANID >> 8) And &H3FF00) = &HEC00 Then
            If DLC <> 0 Then
                CANIDKey = (CULng(CANID) << 8) + DataArray(0)
            Else
                CANIDKey = (CULng(CANID) << 8)
            End If
        ElseIf ((CANID >> 8) And &H3FF00) = &HEB00 Then
            If DLC <> 0 Then
                CANIDKey = (CULng(CANID) << 8) + DataArray(0)
            Else
                CANIDKey = (CULng(CANID) << 8)
            End If
        Else
            ' All other identifiers keep a zero low byte, so every frame with the same CANID maps
            ' to one entry whatever its data.
            CANIDKey = CULng(CANID) << 8
        End If

        ' First frame for this device. Both tables are resized from scratch, and any columns
        ' beyond the new bounds left from earlier use are discarded by ReDim Preserve.
        If Qty = 0 Then

            ' Key array layout: row 0 holds keys in descending order, and row 1 holds the
            ' frame-table column for each key. It is sized one column beyond what is used.
            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, 1)
            ' Column 0 is taken by this frame, so the next new frame goes to frame-table column 1.
            index4MyFixedTraceDataJ1939(DeviceNo) = 1

            ' Entry 0 of the key array takes this key and points at frame-table column 0.
            MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = CANIDKey '首碼添00
            MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = Qty

            ' The frame table has 20 rows per frame column. Sizing it to two columns ensures
            ' column 1 already exists when the next new frame is written there.
            ReDim Preserve MyFixedTraceDataJ1939(DeviceNo)(19, Qty + 1)
            ' Row 0 is 1 when bit 29 (&H20000000) of the identifier is set, otherwise 0.
            MyFixedTraceDataJ1939(DeviceNo)(0, Qty) = IIf((CANID And &H20000000) = &H20000000, 1, 0) 'Extended
            ' Row 1 keeps identifier bits 8 to 25, which are the PDU format and PDU specific bytes
            ' plus the two bits above them. Priority and source address are dropped. Example:
            ' &H0CF00400 gives &HF004.
            MyFixedTraceDataJ1939(DeviceNo)(1, Qty) = (CANID And &H3FFFFFF) >> 8 'CANID
            ' Rows 2 to 7 split the identifier: bits 26-28 as priority, bits 25 and 24 singly,
            ' bits 16-23 as PDU format, bits 8-15 as PDU specific, and bits 0-7 as source address.
            MyFixedTraceDataJ1939(DeviceNo)(2, Qty) = (CANID >> 26) And 7 'Prioriy
            MyFixedTraceDataJ1939(DeviceNo)(3, Qty) = (CANID >> 25) And 1 'RSV1
            MyFixedTraceDataJ1939(DeviceNo)(4, Qty) = (CANID >> 24) And 1 'RSV2
            MyFixedTraceDataJ1939(DeviceNo)(5, Qty) = (CANID >> 16) And 255 'PDUF(PDU Format)
            MyFixedTraceDataJ1939(DeviceNo)(6, Qty) = (CANID >> 8) And 255 'PDUS(PDU Specific)
            MyFixedTraceDataJ1939(DeviceNo)(7, Qty) = (CANID) And 255 'SA
            ' A PDU format below 240 means the PDU specific byte is a destination address, so it
            ' is cleared from row 1. Example: &H18EAFF00 first gives &HEAFF, which is reduced to
            ' &HEA00.
            If MyFixedTraceDataJ1939(DeviceNo)(5, Qty) < 240 Then
                MyFixedTraceDataJ1939(DeviceNo)(1, Qty) = MyFixedTraceDataJ1939(DeviceNo)(1, Qty) And (&H3FF00) 'PDU1
            End If
            ' Only the first DLC data bytes are written, into rows 9 to 16. A DLC of 0 writes
            ' none, and bytes past index 7 are never read.
            MyFixedTraceDataJ1939(DeviceNo)(8, Qty) = DLC 'DLC
            If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, Qty) = DataArray(0) 'D1
            If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, Qty) = DataArray(1) 'D2
            If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, Qty) = DataArray(2) 'D3
            If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, Qty) = DataArray(3) 'D4
            If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, Qty) = DataArray(4) 'D5
            If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, Qty) = DataArray(5) 'D6
            If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, Qty) = DataArray(6) 'D7
            If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, Qty) = DataArray(7) 'D8
            ' Row 17 holds the latest timestamp, row 18 the interval to the previous arrival (0
            ' for a first arrival), and row 19 the arrival count.
            MyFixedTraceDataJ1939(DeviceNo)(17, Qty) = timestamp
            MyFixedTraceDataJ1939(DeviceNo)(18, Qty) = 0
            MyFixedTraceDataJ1939(DeviceNo)(19, Qty) = 1
            ' Returns column 0, the frame-table column just filled.
            Return 0
        Else

            ' Keys are in descending order, so a key smaller than the last one (index j = Qty-1)
            ' belongs at the end and nothing has to be shifted.
            If CANIDKey < MyAllFixedTraceDataCANID_order(DeviceNo)(0, j) Then
                ' Grows the key array to Qty+2 columns, so the new entry goes at index Qty and one
                ' spare column stays past it.
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1) '先擴大一個Cell

                MyAllFixedTraceDataCANID_order(DeviceNo)(0, Qty) = CANIDKey
                ' The new key points at the next free frame-table column. Because the frame table
                ' is only appended to, existing key-to-column links stay valid when key entries
                ' move.
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty) = index4MyFixedTraceDataJ1939(DeviceNo)  '指數要有一個記錄，前人留下來的紀錄

                ' Fills the new frame column with the same field layout as the first-frame path.
                MyFixedTraceDataJ1939(DeviceNo)(0, index4MyFixedTraceDataJ1939(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0) 'Extended
                MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID And &H3FFFFFF) >> 8 'CANID
                MyFixedTraceDataJ1939(DeviceNo)(2, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 26) And 7 'Prioriy
                MyFixedTraceDataJ1939(DeviceNo)(3, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 25) And 1 'RSV1
                MyFixedTraceDataJ1939(DeviceNo)(4, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 24) And 1 'RSV2
                MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 16) And 255 'PDUF(PDU Format)
                MyFixedTraceDataJ1939(DeviceNo)(6, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 8) And 255 'PDUS(PDU Specific)
                MyFixedTraceDataJ1939(DeviceNo)(7, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID) And 255 'SA
                If MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) < 240 Then
                    MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) And &H3FF00
                End If
                MyFixedTraceDataJ1939(DeviceNo)(8, index4MyFixedTraceDataJ1939(DeviceNo)) = DLC 'DLC
                If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(0) 'D1
                If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(1) 'D2
                If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(2) 'D3
                If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(3) 'D4
                If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(4) 'D5
                If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(5) 'D6
                If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(6) 'D7
                If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(7) 'D8
                MyFixedTraceDataJ1939(DeviceNo)(17, index4MyFixedTraceDataJ1939(DeviceNo)) = timestamp
                MyFixedTraceDataJ1939(DeviceNo)(18, index4MyFixedTraceDataJ1939(DeviceNo)) = 0
                MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo)) = 1
                ' Growing the frame table after filling keeps a spare column at the incremented
                ' index, and the next new frame writes into that column.
                ReDim Preserve MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo) + 1)
                index4MyFixedTraceDataJ1939(DeviceNo) = index4MyFixedTraceDataJ1939(DeviceNo) + 1

                ' Returns the frame-table column just filled, which is index4 before the
                ' increment.
                Return index4MyFixedTraceDataJ1939(DeviceNo) - 1
            ElseIf CANIDKey > MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) Then
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1) '先擴大一個Cell
                ' Copies from the top down so each entry is moved before its slot is overwritten.
                ' With Qty=3, entries 2, 1, 0 move to 3, 2, 1.
                For SearchIndex = Qty To 1 Step -1
                    MyAllFixedTraceDataCANID_order(DeviceNo)(0, SearchIndex) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, SearchIndex - 1)
                    MyAllFixedTraceDataCANID_order(DeviceNo)(1, SearchIndex) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, SearchIndex - 1)
                Next
                MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = CANIDKey
                ' Entry 0 now points at the next free frame-table column, which is filled below.
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = index4MyFixedTraceDataJ1939(DeviceNo)  '指數要有一個記錄，前人留下來的紀錄

                ' Fills the new frame column exactly as in the append path.
                MyFixedTraceDataJ1939(DeviceNo)(0, index4MyFixedTraceDataJ1939(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0) 'Extended
                MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID And &H3FFFFFF) >> 8 'CANID
                MyFixedTraceDataJ1939(DeviceNo)(2, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 26) And 7 'Prioriy
                MyFixedTraceDataJ1939(DeviceNo)(3, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 25) And 1 'RSV1
                MyFixedTraceDataJ1939(DeviceNo)(4, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 24) And 1 'RSV2
                MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 16) And 255 'PDUF(PDU Format)
                MyFixedTraceDataJ1939(DeviceNo)(6, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 8) And 255 'PDUS(PDU Specific)
                MyFixedTraceDataJ1939(DeviceNo)(7, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID) And 255 'SA
                If MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) < 240 Then
                    MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) And &H3FF00
                End If
                MyFixedTraceDataJ1939(DeviceNo)(8, index4MyFixedTraceDataJ1939(DeviceNo)) = DLC 'DLC
                If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(0) 'D1
                If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(1) 'D2
                If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(2) 'D3
                If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(3) 'D4
                If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(4) 'D5
                If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(5) 'D6
                If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(6) 'D7
                If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(7) 'D8
                MyFixedTraceDataJ1939(DeviceNo)(17, index4MyFixedTraceDataJ1939(DeviceNo)) = timestamp
                MyFixedTraceDataJ1939(DeviceNo)(18, index4MyFixedTraceDataJ1939(DeviceNo)) = 0
                MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo)) = 1

                ' Keeps a spare frame-table column and advances the free index for the next new
                ' frame.
                ReDim Preserve MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo) + 1)
                index4MyFixedTraceDataJ1939(DeviceNo) = index4MyFixedTraceDataJ1939(DeviceNo) + 1

                ' Entry 0 of row 1 holds index4 from before the increment, so this is the column
                ' just filled.
                Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0)

            Else

' The key lies between the last and first stored keys, inclusive. Each pass of this binary search
' either matches a key, narrows the bounds, or inserts once i and j are equal or adjacent. Here i
' bounds the larger keys and j the smaller ones.
RedoSearch_J1939:
                ' The Double sum is rounded to a whole number, with halves going to even, before
                ' the integer division. For adjacent bounds such as i=2, j=3, the 5.5 rounds to 6
                ' and GetQty is 3. For i=0, j=2, the 2.5 rounds to 2 and GetQty is 1.
                GetQty = (i + j + 0.5) \ 2
                ' An existing entry matched, so only the timing, length and payload rows change.
                ' An equal key implies the same CANID, so rows 0 to 7 are still correct.
                If CANIDKey = MyAllFixedTraceDataCANID_order(DeviceNo)(0, GetQty) Then
                    ' A later timestamp gives the plain interval. Example: stored 1000 and new
                    ' 1250 set row 18 to 250 and row 17 to 1250.
                    If timestamp > MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) Then
                        MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = timestamp - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty))
                        MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) + 1

                    ElseIf timestamp < MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) Then
                        ' An earlier timestamp is treated as the counter having wrapped at
                        ' &H8000000, so the interval is &H8000000 minus stored plus new. Example:
                        ' stored &H7FFFFF0 and new &H10 give &H20. Row 17 is overwritten only
                        ' afterwards, because the subtraction reads the old value.
                        MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = &H8000000 '必須加上一個CAN BUS Line進來的倒數第2個Bit
                        MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty))
                        MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) + timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) + 1

                    Else
                        ' An equal timestamp records an interval of 0, and the count still rises
                        ' by one.
                        MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = 0
                        MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) + 1
                    End If

                    ' Length and payload are replaced by the newest frame. Rows beyond the new DLC
                    ' keep whatever earlier frames wrote there.
                    MyFixedTraceDataJ1939(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DLC 'DLC
                    If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(0) 'D1
                    If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(1) 'D2
                    If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(2) 'D3
                    If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(3) 'D4
                    If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(4) 'D5
                    If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(5) 'D6
                    If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(6) 'D7
                    If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)) = DataArray(7) 'D8

                    ' Returns the frame-table column of the matched entry.
                    Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, GetQty)
                ElseIf CANIDKey < MyAllFixedTraceDataCANID_order(DeviceNo)(0, GetQty) Then
                    ' The key is smaller than the midpoint key, so in descending order it lies
                    ' after GetQty, and the upper bound moves there.
                    i = GetQty

                    ' The remaining bound j is tested for an exact match before the insertion path
                    ' below, so an existing key is never inserted a second time.
                    If CANIDKey = MyAllFixedTraceDataCANID_order(DeviceNo)(0, j) Then
                        ' Same timing update as for a midpoint match, applied to the entry at j.
                        If timestamp > MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) Then
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j))
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) + 1

                        ElseIf timestamp < MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) Then
                            ' Same wraparound at &H8000000 as in the midpoint match: the interval
                            ' is &H8000000 minus stored plus new.
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = &H8000000 '必須加上一個CAN BUS Line進來的倒數第2個Bit
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j))
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) + timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) + 1

                        Else
                            ' An equal timestamp records an interval of 0.
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = 0
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) + 1
                        End If

                        ' Replaces length and payload as in the midpoint match.
                        MyFixedTraceDataJ1939(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DLC 'DLC
                        If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(0) 'D1
                        If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(1) 'D2
                        If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(2) 'D3
                        If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(3) 'D4
                        If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(4) 'D5
                        If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(5) 'D6
                        If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(6) 'D7
                        If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(7) 'D8

                        ' Returns the frame-table column of the entry at j.
                        Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)

                    ElseIf i = j Or j = i + 1 Then

                        ' The bounds are adjacent with the key strictly between them, so the key
                        ' goes at GetQty+1, which equals i+1. Example: Qty=5, GetQty=2 moves
                        ' entries 4 and 3 to 5 and 4, then places the key at 3.
                        ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1) '先擴大一個Cell
                        For k = Qty To GetQty + 2 Step -1
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, k - 1)
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, k - 1)
                        Next
                        MyAllFixedTraceDataCANID_order(DeviceNo)(0, GetQty + 1) = CANIDKey
                        ' The inserted key points at the next free frame-table column.
                        MyAllFixedTraceDataCANID_order(DeviceNo)(1, (GetQty + 1)) = index4MyFixedTraceDataJ1939(DeviceNo) '指數要有一個記錄，前人留下來的紀錄

                        ' Fills the new frame column with the same layout as the other new-frame
                        ' paths.
                        MyFixedTraceDataJ1939(DeviceNo)(0, index4MyFixedTraceDataJ1939(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0) 'Extended
                        MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID And &H3FFFFFF) >> 8 'CANID
                        MyFixedTraceDataJ1939(DeviceNo)(2, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 26) And 7 'Prioriy
                        MyFixedTraceDataJ1939(DeviceNo)(3, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 25) And 1 'RSV1
                        MyFixedTraceDataJ1939(DeviceNo)(4, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 24) And 1 'RSV2
                        MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 16) And 255 'PDUF(PDU Format)
                        MyFixedTraceDataJ1939(DeviceNo)(6, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 8) And 255 'PDUS(PDU Specific)
                        MyFixedTraceDataJ1939(DeviceNo)(7, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID) And 255 'SA
                        If MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) < 240 Then
                            MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) And (&H3FF00)
                        End If
                        MyFixedTraceDataJ1939(DeviceNo)(8, index4MyFixedTraceDataJ1939(DeviceNo)) = DLC 'DLC
                        If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(0) 'D1
                        If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(1) 'D2
                        If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(2) 'D3
                        If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(3) 'D4
                        If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(4) 'D5
                        If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(5) 'D6
                        If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(6) 'D7
                        If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(7) 'D8
                        MyFixedTraceDataJ1939(DeviceNo)(17, index4MyFixedTraceDataJ1939(DeviceNo)) = timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(18, index4MyFixedTraceDataJ1939(DeviceNo)) = 0
                        MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo)) = 1
                        ' Keeps a spare frame-table column and advances the free index.
                        ReDim Preserve MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo) + 1)
                        index4MyFixedTraceDataJ1939(DeviceNo) = index4MyFixedTraceDataJ1939(DeviceNo) + 1

                        ' Returns the frame-table column just filled.
                        Return index4MyFixedTraceDataJ1939(DeviceNo) - 1
                    End If
                ElseIf CANIDKey > MyAllFixedTraceDataCANID_order(DeviceNo)(0, GetQty) Then
                    ' The key is larger than the midpoint key, so it lies before GetQty, and the
                    ' lower bound moves there.
                    j = GetQty
                    ' Bound i is tested for an exact match first, so an existing key is not
                    ' inserted again.
                    If CANIDKey = MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) Then
                        ' Same timing update as for a midpoint match, applied to the entry at i.
                        If timestamp > MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) Then
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i))
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) + 1

                        ElseIf timestamp < MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) Then
                            ' Same wraparound interval at &H8000000, computed before row 17 is
                            ' replaced.
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = &H8000000 '必須加上一個CAN BUS Line進來的倒數第2個Bit
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) - MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i))
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) + timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) + 1

                        Else
                            ' An equal timestamp records an interval of 0.
                            MyFixedTraceDataJ1939(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                            MyFixedTraceDataJ1939(DeviceNo)(18, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = 0
                            MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = MyFixedTraceDataJ1939(DeviceNo)(19, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) + 1
                        End If

                        ' Replaces length and payload as in the other match paths.
                        MyFixedTraceDataJ1939(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DLC 'DLC
                        If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(0) 'D1
                        If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(1) 'D2
                        If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(2) 'D3
                        If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(3) 'D4
                        If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(4) 'D5
                        If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(5) 'D6
                        If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(6) 'D7
                        If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(7) 'D8

                        ' Returns the frame-table column of the entry at i.
                        Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)
                    ElseIf i = j Or j = i + 1 Then
                        ' The key falls between adjacent bounds i and j, so it is inserted at i+1
                        ' and entries from i+1 onward move one place right. Example: Qty=4, i=0
                        ' moves entries 3, 2, 1 to 4, 3, 2 and places the key at 1.
                        ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1) '先擴大一個Cell

                        For k = Qty To i + 2 Step -1
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, k - 1)
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, k - 1)
                        Next
                        MyAllFixedTraceDataCANID_order(DeviceNo)(0, i + 1) = CANIDKey
                        ' The inserted key points at the next free frame-table column.
                        MyAllFixedTraceDataCANID_order(DeviceNo)(1, i + 1) = index4MyFixedTraceDataJ1939(DeviceNo) '指數要有一個記錄，前人留下來的紀錄

                        ' Fills the new frame column with the same layout as the other new-frame
                        ' paths.
                        MyFixedTraceDataJ1939(DeviceNo)(0, index4MyFixedTraceDataJ1939(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0) 'Extended
                        MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID And &H3FFFFFF) >> 8 'CANID
                        MyFixedTraceDataJ1939(DeviceNo)(2, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 26) And 7 'Prioriy
                        MyFixedTraceDataJ1939(DeviceNo)(3, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 25) And 1 'RSV1
                        MyFixedTraceDataJ1939(DeviceNo)(4, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 24) And 1 'RSV2
                        MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 16) And 255 'PDUF(PDU Format)
                        MyFixedTraceDataJ1939(DeviceNo)(6, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID >> 8) And 255 'PDUS(PDU Specific)
                        MyFixedTraceDataJ1939(DeviceNo)(7, index4MyFixedTraceDataJ1939(DeviceNo)) = (CANID) And 255 'SA
                        If MyFixedTraceDataJ1939(DeviceNo)(5, index4MyFixedTraceDataJ1939(DeviceNo)) < 240 Then
                            MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) = MyFixedTraceDataJ1939(DeviceNo)(1, index4MyFixedTraceDataJ1939(DeviceNo)) And (&H3FF00)
                        End If
                        MyFixedTraceDataJ1939(DeviceNo)(8, index4MyFixedTraceDataJ1939(DeviceNo)) = DLC 'DLC
                        If DLC > 0 Then MyFixedTraceDataJ1939(DeviceNo)(9, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(0) 'D1
                        If DLC > 1 Then MyFixedTraceDataJ1939(DeviceNo)(10, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(1) 'D2
                        If DLC > 2 Then MyFixedTraceDataJ1939(DeviceNo)(11, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(2) 'D3
                        If DLC > 3 Then MyFixedTraceDataJ1939(DeviceNo)(12, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(3) 'D4
                        If DLC > 4 Then MyFixedTraceDataJ1939(DeviceNo)(13, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(4) 'D5
                        If DLC > 5 Then MyFixedTraceDataJ1939(DeviceNo)(14, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(5) 'D6
                        If DLC > 6 Then MyFixedTraceDataJ1939(DeviceNo)(15, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(6) 'D7
                        If DLC > 7 Then MyFixedTraceDataJ1939(DeviceNo)(16, index4MyFixedTraceDataJ1939(DeviceNo)) = DataArray(7) 'D8
                        MyFixedTraceDataJ1939(DeviceNo)(17, index4MyFixedTraceDataJ1939(DeviceNo)) = timestamp
                        MyFixedTraceDataJ1939(DeviceNo)(18, index4MyFixedTraceDataJ1939(DeviceNo)) = 0
                        MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo)) = 1

                        ' Keeps a spare frame-table column and advances the free index.
                        ReDim Preserve MyFixedTraceDataJ1939(DeviceNo)(19, index4MyFixedTraceDataJ1939(DeviceNo) + 1)
                        index4MyFixedTraceDataJ1939(DeviceNo) = index4MyFixedTraceDataJ1939(DeviceNo) + 1

                        ' Returns the frame-table column just filled.
                        Return index4MyFixedTraceDataJ1939(DeviceNo) - 1
                    End If
                End If
                ' There was no match and the bounds are not yet adjacent, so the search repeats on
                ' the narrower range. When i and j differ by two or more, GetQty falls strictly
                ' between them, so each pass shrinks the range.
                GoTo RedoSearch_J1939

            End If

        End If

    End Function


End Class
