' Keeps, for each device, a table holding the latest CAN frame seen for each message key, reusing
' a key's row when that key arrives again. The function builds a 64-bit key from the CAN
' identifier shifted left 8 bits. For received frames, when the device configuration asks for it,
' the first data byte goes into the low 8 bits. A per-device key array, kept largest key first,
' maps each key to a column of the data table. A new key is placed by comparing it with both ends
' of the key array and then bisecting; after the first key, each new row is written at the running
' index, so a data column keeps its position while the key array is reshuffled. A repeated key
' gets the new payload, the gap since its previous timestamp and a higher count, and the caller
' gets back the data column that now holds the frame.
Imports ACTCANCtrl
Imports VirtualSerialPortTest.SerialPortServiceSocket
Imports VirtualSerialPortTest
Imports myRichtext
Imports System.Xml.Serialization

Partial Public Class frmPCUtility
    Inherits Form


#Region "Method"


    ''' <summary>
    ''' Qty is taken as the number of filled columns in the key array for DeviceNo, and the result
    ''' is the data column for this frame. When Qty is above zero, both per-device arrays must
    ''' already exist, with at least Qty key columns and a spare data column at the running index.
    ''' DataArray must hold at least as many bytes as DLC, up to eight; bytes past the eighth are
    ''' never read.
    ''' </summary>
    Private Function InsertToOrderArray4Noprotocol_Common(Received As Boolean, IDNo As Integer, DeviceNo As Integer, Qty As Integer, CANID As UInt32, DLC As Byte, DataArray() As Byte, RTR As Boolean, timestamp As UInt32) As Integer
        Dim i As Integer = 0
        ' i and j are the bisection bounds over key columns; j starts on the last filled column,
        ' which holds the smallest key because the array is kept largest first.
        Dim j As Integer = Qty - 1

        Dim Midpoint As Integer

        ' Key example: CANID &H18FEF200 with first data byte &H05 and the flag set gives
        ' &H18FEF20005. Without the flag, for a transmitted frame or with DLC zero, the low byte
        ' stays 0, giving &H18FEF20000. Since the identifier sits above bit 7, two different
        ' identifiers never produce the same key.
        Dim tmpCANID As ULong

        Dim k As Integer

        If Received = True Then
            ' Only received frames can be split by their first data byte, and only when the
            ' configuration entry for this device and IDNo is set; a frame with DLC zero has no
            ' byte to read, so it falls back to the bare identifier.
            If ConFigDevice.Rx_Data1_UsedAs_MessageID(DeviceNo, IDNo) = True Then
                If DLC <> 0 Then
                    tmpCANID = (CType(CANID, ULong) << 8) + DataArray(0)
                Else
                    tmpCANID = CType(CANID, ULong) << 8
                End If
            Else
                tmpCANID = CType(CANID, ULong) << 8
            End If
        Else
            tmpCANID = CType(CANID, ULong) << 8
        End If

        ' First frame for the device: the key array is rebuilt with two columns, one used and one
        ' spare, and the frame takes data column 0.
        If Qty = 0 Then
            'To keep fixed Index for output trace fn ReDim MyFixedTraceDataNoProtocol array all the time to raise one new line for new data recieved, do not delete data when trace clear
            '2014/04/07

            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, 1)

            ' The running index restarts at 1, the next free data column, because column 0 is
            ' filled just below.
            index4MyFixedTraceDataNoProtocol(DeviceNo) = 1

            ' The only key so far sits at column 0, which is both ends of the descending order.
            MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = tmpCANID
            ' Row 1 of the key array stores the data column as a ULong; Qty is zero here, so it
            ' points at column 0.
            MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = CType(Qty, ULong)

            ' Resizing to an upper bound of Qty+1, that is 1, keeps exactly one spare column past
            ' the one written; with Preserve, columns 0 and 1 are kept and any beyond them are
            ' discarded.
            ReDim Preserve MyFixedTraceDataNoProtocol(DeviceNo)(14, Qty + 1)

            ' Data row layout, shared by every branch: 0 is 1 when bit 29 (&H20000000) of CANID is
            ' set, 1 is the identifier with bits 31 and 29 cleared, 2 is DLC, 3 to 10 are data
            ' bytes 0 to 7, 11 is the RTR flag, 12 the last timestamp, 13 the gap to the previous
            ' frame of the same key and 14 the frame count.
            MyFixedTraceDataNoProtocol(DeviceNo)(0, Qty) = IIf((CANID And &H20000000UI) = &H20000000UI, 1, 0)
            ' Example: &H38FEF200 And &H5FFFFFFF gives &H18FEF200, while column 0 records the
            ' removed bit 29 as 1.
            MyFixedTraceDataNoProtocol(DeviceNo)(1, Qty) = CANID And &H5FFFFFFFUL 'clear highest nibble 780 f f ffffffff, use to raise number check instantaneously
            MyFixedTraceDataNoProtocol(DeviceNo)(2, Qty) = DLC
            ' Each byte is copied only while DLC exceeds its position, so a DLC of 3 fills columns
            ' 3, 4 and 5 and leaves 6 to 10 untouched.
            If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, Qty) = DataArray(0)
            If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, Qty) = DataArray(1)
            If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, Qty) = DataArray(2)
            If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, Qty) = DataArray(3)
            If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, Qty) = DataArray(4)
            If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, Qty) = DataArray(5)
            If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, Qty) = DataArray(6)
            If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, Qty) = DataArray(7)
            MyFixedTraceDataNoProtocol(DeviceNo)(11, Qty) = IIf(RTR, 1, 0)
            MyFixedTraceDataNoProtocol(DeviceNo)(12, Qty) = timestamp
            ' A new key has no earlier frame, so the gap starts at 0 and the count at 1.
            MyFixedTraceDataNoProtocol(DeviceNo)(13, Qty) = 0
            MyFixedTraceDataNoProtocol(DeviceNo)(14, Qty) = 1
            Return 0
        Else
            If tmpCANID = &H58FEF200FF Then
                tmpCANID = &H58FEF200FF
            End If
            ' Keys are held largest first, so a key smaller than the one at column j, the last,
            ' goes straight to the end without searching.
            If tmpCANID < MyAllFixedTraceDataCANID_order(DeviceNo)(0, j) Then
                ' Growing to an upper bound of Qty+1 makes column Qty the new entry and again
                ' leaves one spare column.
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                MyAllFixedTraceDataCANID_order(DeviceNo)(0, Qty) = tmpCANID
                ' The new key points at the next free data column; existing data rows are not
                ' moved, so indexes returned earlier still name the same rows.
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty) = index4MyFixedTraceDataNoProtocol(DeviceNo)

                MyFixedTraceDataNoProtocol(DeviceNo)(0, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf((CANID And &H20000000UI) = &H20000000UI, 1, 0)
                MyFixedTraceDataNoProtocol(DeviceNo)(1, index4MyFixedTraceDataNoProtocol(DeviceNo)) = CANID And &H5FFFFFFFUL 'clear highest nibble 780 f f ffffffff, use to raise number check instantaneously

                MyFixedTraceDataNoProtocol(DeviceNo)(2, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DLC
                If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(0)
                If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(1)
                If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(2)
                If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(3)
                If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(4)
                If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(5)
                If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(6)
                If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(7)

                MyFixedTraceDataNoProtocol(DeviceNo)(11, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf(RTR, 1, 0)
                MyFixedTraceDataNoProtocol(DeviceNo)(12, index4MyFixedTraceDataNoProtocol(DeviceNo)) = timestamp
                MyFixedTraceDataNoProtocol(DeviceNo)(13, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 0
                MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 1

                'To keep fixed Index for output trace fn ReDim MyFixedTraceDataNoProtocol array all the time to raise one new line for new data recieved, do not delete data when trace clear
                '2014/04/07

                ReDim Preserve MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo) + 1)
                ' After the row is written, the data array grows by one and the index advances, so
                ' the column at the running index exists and is free for the next new key.
                index4MyFixedTraceDataNoProtocol(DeviceNo) += 1
                ' The index was just advanced, so minus one is the column written above.
                Return index4MyFixedTraceDataNoProtocol(DeviceNo) - 1
            ElseIf tmpCANID > MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) Then
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                ' Shifting runs from the top down so each entry is copied before its source column
                ' is overwritten; for example, keys [500, 300] with Qty 2 become [500, 500, 300]
                ' before column 0 takes the new key.
                For k = Qty To 1 Step -1
                    MyAllFixedTraceDataCANID_order(DeviceNo)(0, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, k - 1)
                    MyAllFixedTraceDataCANID_order(DeviceNo)(1, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, k - 1)
                Next
                ' Column 0 now holds the new key, the largest in the array, which keeps the
                ' descending order.
                MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = tmpCANID
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = index4MyFixedTraceDataNoProtocol(DeviceNo)

                MyFixedTraceDataNoProtocol(DeviceNo)(0, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf((CANID And &H20000000UI) = &H20000000UI, 1, 0)
                MyFixedTraceDataNoProtocol(DeviceNo)(1, index4MyFixedTraceDataNoProtocol(DeviceNo)) = CANID And &H5FFFFFFFUL 'clear highest nibble 780 f f ffffffff, use to raise number check instantaneously

                MyFixedTraceDataNoProtocol(DeviceNo)(2, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DLC
                If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(0)
                If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(1)
                If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(2)
                If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(3)
                If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(4)
                If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(5)
                If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(6)
                If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(7)

                MyFixedTraceDataNoProtocol(DeviceNo)(11, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf(RTR, 1, 0)
                MyFixedTraceDataNoProtocol(DeviceNo)(12, index4MyFixedTraceDataNoProtocol(DeviceNo)) = timestamp
                MyFixedTraceDataNoProtocol(DeviceNo)(13, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 0
                MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 1


                'To keep fixed Index for output trace fn ReDim MyFixedTraceDataNoProtocol array all the time to raise one new line for new data recieved, do not delete data when trace clear
                '2014/04/07

                ReDim Preserve MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo) + 1)
                index4MyFixedTraceDataNoProtocol(DeviceNo) += 1
                ' Column 0 was just given the index value read before the increment, so this
                ' returns the column the new row was written to.
                Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0)
            Else
                ' Here the key lies between the two ends, inclusive. Each pass either returns or
                ' moves one bound to Midpoint, narrowing until the key is found or the bounds are
                ' equal or adjacent.
                Do
                    If tmpCANID = &H58FEF200FF Then
                        tmpCANID = &H58FEF200FF
                    End If
                    ' Midpoint rounds up. Math.Round on i + j + 0.5 rounds half to even, and
                    ' integer division by 2 then gives the ceiling of (i + j) / 2. For example, i
                    ' 0, j 1 gives 1.5 rounded to 2, so Midpoint 1; i 0, j 2 gives 2.5 rounded to
                    ' 2, so Midpoint 1; i 1, j 2 gives 3.5 rounded to 4, so Midpoint 2. With
                    ' adjacent bounds the probe therefore lands on j.
                    Midpoint = Math.Round(i + j + 0.5) \ 2
                    ' A match reuses the key's data column: the row is refreshed in place and
                    ' neither array grows.
                    If tmpCANID = MyAllFixedTraceDataCANID_order(DeviceNo)(0, Midpoint) Then

                        ' Column 12 holds the previous timestamp for this key, so a later
                        ' timestamp gives the gap as a plain difference; for example, 1500 after
                        ' 1000 stores 500 in column 13.
                        If timestamp > MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) Then
                            ' The gap is stored before column 12 is overwritten, because it needs
                            ' the old timestamp.
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = timestamp - MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint))
                            MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = timestamp
                            MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) += 1
                        ElseIf timestamp < MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) Then
                            'roll over situation
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = &H8000000
                            ' A timestamp that goes backwards is treated as a wrap: the gap is
                            ' built in three steps as &H8000000 minus the old timestamp plus the
                            ' new one. For example, old &H7FFFF00 and new &H100 give &H100 + &H100
                            ' = &H200.
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) -= MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint))
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) += timestamp

                            MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = timestamp
                            MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) += 1
                        Else
                            'first time
                            MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = timestamp
                            ' An equal timestamp stores a gap of 0 but still counts the frame.
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = 0
                            MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) += 1
                        End If

                        ' Columns 0 and 1 are not rewritten on a match, because an equal key
                        ' implies an equal CANID.
                        MyFixedTraceDataNoProtocol(DeviceNo)(2, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DLC
                        If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(0)
                        If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(1)
                        If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(2)
                        If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(3)
                        If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(4)
                        If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(5)
                        If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(6)
                        If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = DataArray(7)
                        MyFixedTraceDataNoProtocol(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)) = IIf(RTR, 1, 0)
                        ' Returns the existing column, so repeated frames of one key map to the
                        ' same data column.
                        Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, Midpoint)
                    ElseIf tmpCANID < MyAllFixedTraceDataCANID_order(DeviceNo)(0, Midpoint) Then
                        ' Keys are stored largest first, so a key below the probe lies to the
                        ' right, and Midpoint becomes the new left bound.
                        i = Midpoint

                        ' After moving i, the right bound j is also tested for an exact match, so
                        ' a key equal to the entry at j is updated without another pass.
                        If tmpCANID = MyAllFixedTraceDataCANID_order(DeviceNo)(0, j) Then

                            ' Same timestamp, gap and count handling as for a Midpoint match,
                            ' applied to the row that column j points to.
                            If timestamp > MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) Then
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp - MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j))
                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) += 1
                            ElseIf timestamp < MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) Then
                                'roll over situation

                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = &H8000000
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) -= MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j))
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) += timestamp

                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) += 1
                            Else
                                'first time
                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = 0
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) += 1
                            End If
                            MyFixedTraceDataNoProtocol(DeviceNo)(2, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DLC
                            If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(0)
                            If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(1)
                            If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(2)
                            If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(3)
                            If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(4)
                            If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(5)
                            If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(6)
                            If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = DataArray(7)
                            MyFixedTraceDataNoProtocol(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)) = IIf(RTR, 1, 0)
                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, j)

                        ElseIf i = j OrElse j = i + 1 Then

                            ' There is no match and the bounds are equal or adjacent, so the key
                            ' belongs just right of i: the key array grows by one, entries from
                            ' i+1 onward shift right, and the new key takes column i+1.
                            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                            ' Example: keys [500, 300, 100] with Qty 3 and key 200. Midpoint 1
                            ' holds 300, so i becomes 1; j is 2, which equals i+1, so k runs only
                            ' for 3, moving 100 to column 3, and 200 goes to column 2.
                            For k = Qty To i + 2 Step -1
                                MyAllFixedTraceDataCANID_order(DeviceNo)(0, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, k - 1)
                                MyAllFixedTraceDataCANID_order(DeviceNo)(1, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, k - 1)
                            Next
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, i + 1) = tmpCANID
                            ' As with the other insertions, the new key points at the next free
                            ' data column instead of moving any data row.
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, i + 1) = index4MyFixedTraceDataNoProtocol(DeviceNo)

                            MyFixedTraceDataNoProtocol(DeviceNo)(0, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf((CANID And &H20000000UI) = &H20000000UI, 1, 0)
                            MyFixedTraceDataNoProtocol(DeviceNo)(1, index4MyFixedTraceDataNoProtocol(DeviceNo)) = CANID And &H5FFFFFFFUL 'clear highest nibble 780 f f ffffffff, use to raise number check instantaneously

                            MyFixedTraceDataNoProtocol(DeviceNo)(2, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DLC
                            If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(0)
                            If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(1)
                            If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(2)
                            If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(3)
                            If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(4)
                            If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(5)
                            If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(6)
                            If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(7)

                            MyFixedTraceDataNoProtocol(DeviceNo)(11, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf(RTR, 1, 0)
                            MyFixedTraceDataNoProtocol(DeviceNo)(12, index4MyFixedTraceDataNoProtocol(DeviceNo)) = timestamp
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 0
                            MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 1

                            'To keep fixed Index for output trace fn ReDim MyFixedTraceDataNoProtocol array all the time to raise one new line for new data recieved, do not delete data when trace clear
                            '2014/04/07

                            ReDim Preserve MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo) + 1)
                            index4MyFixedTraceDataNoProtocol(DeviceNo) += 1
                            ' Column i+1 was just given the index before its increment, so this
                            ' returns the freshly written row.
                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, i + 1)
                        End If

                    ElseIf tmpCANID > MyAllFixedTraceDataCANID_order(DeviceNo)(0, Midpoint) Then
                        ' A key above the probe lies to the left, so Midpoint becomes the new
                        ' right bound.
                        j = Midpoint

                        ' Mirror of the branch above: the left bound i is tested for an exact
                        ' match, and the data row it points to is refreshed.
                        If tmpCANID = MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) Then


                            ' Same timestamp handling as the other matches, applied to the row
                            ' that column i points to.
                            If timestamp > MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) Then
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp - MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i))
                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) += 1
                            ElseIf timestamp < MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) Then
                                'roll over situation
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = &H8000000
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) -= MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i))
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) += timestamp

                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) += 1
                            Else
                                'first time
                                MyFixedTraceDataNoProtocol(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = timestamp
                                MyFixedTraceDataNoProtocol(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = 0
                                MyFixedTraceDataNoProtocol(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) += 1
                            End If
                            MyFixedTraceDataNoProtocol(DeviceNo)(2, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DLC

                            If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(0)
                            If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(1)
                            If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(2)
                            If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(3)
                            If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(4)
                            If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(5)
                            If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(6)
                            If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = DataArray(7)
                            MyFixedTraceDataNoProtocol(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)) = IIf(RTR, 1, 0)

                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, i)
                        ElseIf i = j OrElse j = i + 1 Then
                            ' Same insertion as above: with the bounds equal or adjacent, the key
                            ' goes right after i, at column i+1, and later entries shift one place
                            ' right.
                            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                            For k = Qty To i + 2 Step -1
                                MyAllFixedTraceDataCANID_order(DeviceNo)(0, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, k - 1)
                                MyAllFixedTraceDataCANID_order(DeviceNo)(1, k) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, k - 1)
                            Next
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, i + 1) = tmpCANID
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, i + 1) = index4MyFixedTraceDataNoProtocol(DeviceNo)

                            MyFixedTraceDataNoProtocol(DeviceNo)(0, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf((CANID And &H20000000UI) = &H20000000UI, 1, 0)
                            MyFixedTraceDataNoProtocol(DeviceNo)(1, index4MyFixedTraceDataNoProtocol(DeviceNo)) = CANID And &H5FFFFFFFUL 'clear highest nibble 780 f f ffffffff, use to raise number check instantaneously


                            MyFixedTraceDataNoProtocol(DeviceNo)(2, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DLC
                            If DLC > 0 Then MyFixedTraceDataNoProtocol(DeviceNo)(3, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(0)
                            If DLC > 1 Then MyFixedTraceDataNoProtocol(DeviceNo)(4, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(1)
                            If DLC > 2 Then MyFixedTraceDataNoProtocol(DeviceNo)(5, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(2)
                            If DLC > 3 Then MyFixedTraceDataNoProtocol(DeviceNo)(6, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(3)
                            If DLC > 4 Then MyFixedTraceDataNoProtocol(DeviceNo)(7, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(4)
                            If DLC > 5 Then MyFixedTraceDataNoProtocol(DeviceNo)(8, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(5)
                            If DLC > 6 Then MyFixedTraceDataNoProtocol(DeviceNo)(9, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(6)
                            If DLC > 7 Then MyFixedTraceDataNoProtocol(DeviceNo)(10, index4MyFixedTraceDataNoProtocol(DeviceNo)) = DataArray(7)

                            MyFixedTraceDataNoProtocol(DeviceNo)(11, index4MyFixedTraceDataNoProtocol(DeviceNo)) = IIf(RTR, 1, 0)
                            MyFixedTraceDataNoProtocol(DeviceNo)(12, index4MyFixedTraceDataNoProtocol(DeviceNo)) = timestamp
                            MyFixedTraceDataNoProtocol(DeviceNo)(13, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 0
                            MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo)) = 1

                            'To keep fixed Index for output trace fn ReDim MyFixedTraceDataNoProtocol array all the time to raise one new line for new data recieved, do not delete data when trace clear
                            '2014/04/07

                            ReDim Preserve MyFixedTraceDataNoProtocol(DeviceNo)(14, index4MyFixedTraceDataNoProtocol(DeviceNo) + 1)
                            index4MyFixedTraceDataNoProtocol(DeviceNo) += 1
                            ' Returns the data column of the new row, which is the running index
                            ' before its increment.
                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, i + 1)
                        End If

                    End If
                Loop

            End If
        End If
    End Function


#End Region
End Class
