' Keeps, for each device number, a running table of distinct CAN frames in
' MyFixedTraceDataCANOpen, one column per distinct key, holding the ID fields, length, data bytes,
' RTR flag, latest timestamp, the interval since the previous frame with that key, and a frame
' count. A second shared array, MyAllFixedTraceDataCANID_order, keeps those keys sorted in
' descending order, each paired with the data column it refers to, so a binary search can tell
' whether an incoming frame's key is already present. A match updates that column in place. A miss
' writes a new data column at the counter index4MyFixedTraceDataCANOpen and shifts the order array
' to insert the key. Both arrays grow with ReDim Preserve, and the caller passes Qty, the count of
' keys already placed, where a Qty of 0 starts the device's table afresh.
Partial Public Class frmPCUtility
    Inherits Form

    ''' <summary>
    ''' Records one received frame for DeviceNo and returns the data column it landed in, whether
    ''' that column was just created or already existed. The code treats Qty as the number of keys
    ''' already placed in the order array for this device, so tempMax, the end tests and the shift
    ''' loops all depend on it being accurate. DataArray must hold at least as many bytes as DLC
    ''' covers, up to eight, because each byte is read only when DLC reaches past it and no index
    ''' above 7 is read.
    ''' </summary>
    Private Function InsertToOrderArray4CANOpen_Common(ByVal DeviceNo As Integer, ByVal Qty As Integer, ByVal CANID As UInteger, ByVal DLC As Byte, ByVal DataArray() As Byte, ByVal RTR As Boolean, ByVal timestamp As UInteger) As Integer

        ' Midpoint of the current search window in the order array; tempMin and tempMax below are
        ' its inclusive ends.
        Dim index As Integer
        Dim tempMin As Integer
        Dim tempMax As Integer
        Dim i As Integer
        ' Sort key for the frame: the full CANID shifted left eight bits, with room in the low
        ' byte for the first data byte. ULong keeps the shift of a 32-bit CANID from overflowing.
        Dim t1 As ULong

        ' The search window starts as the whole filled part of the order array, columns 0 to
        ' Qty-1.
        tempMin = 0
        tempMax = Qty - 1

        ' For the three ID ranges tested here, the first data byte is folded into the key, so
        ' frames with the same ID but a different first byte get separate columns. CANID >> 7 = 14
        ' holds for 0x700 to 0x77F, and only when every bit above bit 10, including the bit 29
        ' flag, is clear.
        If (CANID >> 7) = 14 Then
            If DLC <> 0 Then
                ' Example: CANID &H581 is in the range where CANID >> 7 = 11, and with first byte
                ' &H43 it gives t1 = &H58100 + &H43 = &H58143.
                t1 = ((CULng(CANID) << 8) + DataArray(0))
            Else
                ' With no data the low byte stays 0, so a zero-length frame shares a key, and
                ' therefore a column, with a same-ID frame whose first byte is 0.
                t1 = CULng(CANID) << 8
            End If
        ElseIf (CANID >> 7) = 11 Then
            ' CANID >> 7 = 11 covers IDs 0x580 to 0x5FF.
            If DLC <> 0 Then
                t1 = ((CULng(CANID) << 8) + DataArray(0))
            Else
                t1 = CULng(CANID) << 8
            End If
        ElseIf (CANID >> 7) = 12 Then
            ' CANID >> 7 = 12 covers IDs 0x600 to 0x67F.
            If DLC <> 0 Then
                t1 = ((CULng(CANID) << 8) + DataArray(0))
            Else
                t1 = CULng(CANID) << 8
            End If
        Else
            ' Every other ID is keyed on the ID alone. This includes any CANID with bit 29 set,
            ' since its shifted value is then far above 14.
            t1 = CULng(CANID) << 8
        End If


        ' No keys yet, so the table for this device is started fresh. ReDim Preserve keeps only
        ' columns 0 and 1 of any earlier contents, and the counter is reset, so earlier entries
        ' for this device are overwritten as new frames arrive.
        If Qty = 0 Then
            'copy dim of arr
            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, 1)
            'insert data
            index4MyFixedTraceDataCANOpen(DeviceNo) = 1
            ' At this point the order array has two columns, 0 and 1, and the counter holds 1, the
            ' next free data column, while this first frame takes column 0.
            MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = t1
            ' Row 1 of the order array holds the data column for the key in row 0. Qty is 0 here,
            ' so it points at column 0.
            MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = Qty

            'save others info
            ReDim Preserve MyFixedTraceDataCANOpen(DeviceNo)(17, Qty + 1)

            ' The data array was just sized to 18 rows and two columns, leaving column 1 spare for
            ' the next new key. Row 0 is 1 when bit 29 of CANID is set and 0 otherwise.
            MyFixedTraceDataCANOpen(DeviceNo)(0, Qty) = IIf((CANID And &H20000000) = &H20000000, 1, 0)
            ' Rows 1 and 2 split the 11-bit ID into bits 7 to 10 and bits 0 to 6. For example,
            ' &H581 gives 11 and 1.
            MyFixedTraceDataCANOpen(DeviceNo)(1, Qty) = (CANID >> 7) And &HF
            MyFixedTraceDataCANOpen(DeviceNo)(2, Qty) = CANID And &H7F

            ' Row 3 holds the first data byte, the same value that row 6 holds; it is left
            ' untouched when DLC is 0.
            If DLC > 0 Then
                MyFixedTraceDataCANOpen(DeviceNo)(3, Qty) = DataArray(0)
            End If

            ' Row 4 holds the ID masked to 11 bits, which drops bit 29 and any other high bits.
            MyFixedTraceDataCANOpen(DeviceNo)(4, Qty) = CANID And &H7FF


            ' Row 5 holds the length. Rows 6 to 13 hold data bytes 0 to 7, and each row is written
            ' only when DLC reaches that byte, so a DLC above 8 still stores eight bytes.
            MyFixedTraceDataCANOpen(DeviceNo)(5, Qty) = DLC
            If DLC > 0 Then
                MyFixedTraceDataCANOpen(DeviceNo)(6, Qty) = DataArray(0)
            End If
            If DLC > 1 Then
                MyFixedTraceDataCANOpen(DeviceNo)(7, Qty) = DataArray(1)
            End If
            If DLC > 2 Then
                MyFixedTraceDataCANOpen(DeviceNo)(8, Qty) = DataArray(2)
            End If
            If DLC > 3 Then
                MyFixedTraceDataCANOpen(DeviceNo)(9, Qty) = DataArray(3)
            End If
            If DLC > 4 Then
                MyFixedTraceDataCANOpen(DeviceNo)(10, Qty) = DataArray(4)
            End If
            If DLC > 5 Then
                MyFixedTraceDataCANOpen(DeviceNo)(11, Qty) = DataArray(5)
            End If
            If DLC > 6 Then
                MyFixedTraceDataCANOpen(DeviceNo)(12, Qty) = DataArray(6)
            End If
            If DLC > 7 Then
                MyFixedTraceDataCANOpen(DeviceNo)(13, Qty) = DataArray(7)
            End If

            ' Row 14 holds the RTR flag as 1 or 0, and row 15 holds the timestamp of the latest
            ' frame with this key.
            MyFixedTraceDataCANOpen(DeviceNo)(14, Qty) = IIf(RTR = True, 1, 0)
            MyFixedTraceDataCANOpen(DeviceNo)(15, Qty) = timestamp

            ' Row 16, the interval since the previous frame with this key, starts at 0 because
            ' there is no earlier frame. Row 17, the frame count, starts at 1.
            MyFixedTraceDataCANOpen(DeviceNo)(16, Qty) = 0
            MyFixedTraceDataCANOpen(DeviceNo)(17, Qty) = 1

            ' Column 0 is the one just filled.
            Return 0

        Else
            ' Keys are kept largest first, so column 0 holds the largest and column Qty-1 the
            ' smallest. A key below the smallest can be appended at the end with no shifting.
            If t1 < MyAllFixedTraceDataCANID_order(DeviceNo)(0, tempMax) Then

                'copy dim of arr
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                ' The ReDim above makes column Qty exist; the new key goes there.
                MyAllFixedTraceDataCANID_order(DeviceNo)(0, Qty) = t1
                ' The new key points at the next free data column, which the growth step below
                ' guarantees exists.
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty) = index4MyFixedTraceDataCANOpen(DeviceNo)

                'save others info
                MyFixedTraceDataCANOpen(DeviceNo)(0, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0)
                MyFixedTraceDataCANOpen(DeviceNo)(1, index4MyFixedTraceDataCANOpen(DeviceNo)) = (CANID >> 7) And &HF
                MyFixedTraceDataCANOpen(DeviceNo)(2, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7F
                If DLC > 0 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(3, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                End If
                MyFixedTraceDataCANOpen(DeviceNo)(4, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7FF


                ' Length and data bytes follow the same DLC-gated rule: bytes beyond DLC are not
                ' written.
                MyFixedTraceDataCANOpen(DeviceNo)(5, index4MyFixedTraceDataCANOpen(DeviceNo)) = DLC
                If DLC > 0 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(6, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                End If
                If DLC > 1 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(7, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(1)
                End If
                If DLC > 2 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(8, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(2)
                End If
                If DLC > 3 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(9, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(3)
                End If
                If DLC > 4 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(10, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(4)
                End If
                If DLC > 5 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(11, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(5)
                End If
                If DLC > 6 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(12, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(6)
                End If
                If DLC > 7 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(13, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(7)
                End If
                MyFixedTraceDataCANOpen(DeviceNo)(14, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf(RTR = True, 1, 0)

                ' A new entry starts its own timing, so the interval is 0 and the count is 1 in
                ' the next two rows.
                MyFixedTraceDataCANOpen(DeviceNo)(15, index4MyFixedTraceDataCANOpen(DeviceNo)) = timestamp 'time stamp 

                'cal timeinterval 
                MyFixedTraceDataCANOpen(DeviceNo)(16, index4MyFixedTraceDataCANOpen(DeviceNo)) = 0
                'cal count
                MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo)) = 1

                'copy dim of arr
                ReDim Preserve MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo) + 1)
                ' The ReDim above runs before the counter moves, so the data array's last column
                ' index equals the counter again. This leaves one spare column that the next new
                ' key can write into before growing.
                index4MyFixedTraceDataCANOpen(DeviceNo) = index4MyFixedTraceDataCANOpen(DeviceNo) + 1

                ' The column just written is the counter's value before the increment.
                Return index4MyFixedTraceDataCANOpen(DeviceNo) - 1


            ElseIf t1 > MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) Then

                'copy dim of arr
                ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                ' A key above the current largest goes to the front, so all Qty entries move right
                ' by one. The loop runs from the top down so each column is copied before it is
                ' overwritten.
                For i = Qty To 1 Step -1
                    MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, i - 1)
                    MyAllFixedTraceDataCANID_order(DeviceNo)(1, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, i - 1)
                Next

                ' The front column now receives the new largest key and the next free data column.
                MyAllFixedTraceDataCANID_order(DeviceNo)(0, 0) = t1
                MyAllFixedTraceDataCANID_order(DeviceNo)(1, 0) = index4MyFixedTraceDataCANOpen(DeviceNo)


                'save others info
                MyFixedTraceDataCANOpen(DeviceNo)(0, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0)
                MyFixedTraceDataCANOpen(DeviceNo)(1, index4MyFixedTraceDataCANOpen(DeviceNo)) = (CANID >> 7) And &HF
                MyFixedTraceDataCANOpen(DeviceNo)(2, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7F
                If DLC > 0 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(3, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                End If
                MyFixedTraceDataCANOpen(DeviceNo)(4, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7FF


                ' As in the other branches, only data bytes within DLC are stored.
                MyFixedTraceDataCANOpen(DeviceNo)(5, index4MyFixedTraceDataCANOpen(DeviceNo)) = DLC
                If DLC > 0 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(6, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                End If
                If DLC > 1 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(7, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(1)
                End If
                If DLC > 2 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(8, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(2)
                End If
                If DLC > 3 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(9, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(3)
                End If
                If DLC > 4 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(10, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(4)
                End If
                If DLC > 5 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(11, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(5)
                End If
                If DLC > 6 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(12, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(6)
                End If
                If DLC > 7 Then
                    MyFixedTraceDataCANOpen(DeviceNo)(13, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(7)
                End If
                MyFixedTraceDataCANOpen(DeviceNo)(14, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf(RTR = True, 1, 0)

                ' The new entry starts with its own timestamp, an interval of 0 and a count of 1.
                MyFixedTraceDataCANOpen(DeviceNo)(15, index4MyFixedTraceDataCANOpen(DeviceNo)) = timestamp 'time stamp 

                'cal timeinterval 
                MyFixedTraceDataCANOpen(DeviceNo)(16, index4MyFixedTraceDataCANOpen(DeviceNo)) = 0
                'cal count
                MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo)) = 1

                ' This keeps one spare data column past the one just used, as in the append
                ' branch.
                ReDim Preserve MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo) + 1)
                index4MyFixedTraceDataCANOpen(DeviceNo) = index4MyFixedTraceDataCANOpen(DeviceNo) + 1

                ' Returns the data column the new front key points at.
                Return index4MyFixedTraceDataCANOpen(DeviceNo) - 1


            Else
                ' Binary search. Because both end tests above failed, key(0) >= t1 >= key(Qty-1),
                ' and the narrowing below keeps key(tempMin) >= t1 >= key(tempMax). The loop only
                ' leaves through one of its Return statements.
                While (1)
                    ' The sum plus 0.5 is a Double, which \ converts to Long with
                    ' round-half-to-even before dividing, so the midpoint rounds up. For example,
                    ' window 0..3 gives 3.5, which becomes 4, and index 2; window 0..2 gives 2.5,
                    ' which becomes 2, and index 1. On an adjacent pair this picks tempMax, which
                    ' lets the loop settle.
                    index = (tempMin + tempMax + 0.5) \ 2
                    ' The key is already present, so the existing data column is updated rather
                    ' than adding a new one.
                    If t1 = MyAllFixedTraceDataCANID_order(DeviceNo)(0, index) Then
                        ' A later timestamp makes the interval the plain difference; for example,
                        ' 1500 after 1200 gives 300.
                        If timestamp > MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) Then 'if time stamp increase
                            'tinh toan time interval
                            MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = timestamp - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index))
                            ' The stored timestamp moves forward so the next frame's interval is
                            ' measured from this one.
                            MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = timestamp 'time stamp 

                            ' The count grows by one per frame with this key, whichever timestamp
                            ' branch runs.
                            MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) + 1

                        ElseIf timestamp < MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) Then 'if time stamp increase 1 then reset to zero
                            ''tinh toan time interval
                            MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = &H8000000 'for increases 1 
                            ' A smaller timestamp is treated as the counter having wrapped past
                            ' &H8000000, so the interval is &H8000000 - old + new. For example,
                            ' old &H7FFFFF0 and new &H10 give &H10 + &H10 = &H20.
                            MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index))
                            MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) + timestamp

                            ' The wrapped timestamp is stored as it stands, so the next interval
                            ' is measured from it.
                            MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = timestamp 'time stamp 

                            MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) + 1
                        Else
                            ' An equal timestamp stores an interval of 0 and still counts the
                            ' frame.
                            MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = timestamp 'time stamp 
                            'tinh toan time interval
                            MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = 0 'for increases 1 
                            MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) + 1
                        End If

                        ' The stored bytes are refreshed from the latest frame. Rows for bytes at
                        ' or past the new DLC are not written, so they keep whatever the column
                        ' held before. Rows 0, 1, 2 and 4 are left alone because an equal key
                        ' implies the same CANID.
                        If DLC > 0 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(0)
                        End If
                        MyFixedTraceDataCANOpen(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DLC

                        If DLC > 0 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(0)
                        End If
                        If DLC > 1 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(1)
                        End If
                        If DLC > 2 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(2)
                        End If
                        If DLC > 3 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(3)
                        End If
                        If DLC > 4 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(4)
                        End If
                        If DLC > 5 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(5)
                        End If
                        If DLC > 6 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(6)
                        End If
                        If DLC > 7 Then
                            MyFixedTraceDataCANOpen(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = DataArray(7)
                        End If
                        ' The RTR flag is also taken from the latest frame.
                        MyFixedTraceDataCANOpen(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)) = IIf(RTR = True, 1, 0)

                        ' Returns the existing data column for this key.
                        Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, index)

                    ElseIf t1 < MyAllFixedTraceDataCANID_order(DeviceNo)(0, index) Then
                        ' Keys fall as the column index rises, so a smaller t1 lies after the
                        ' midpoint. The midpoint itself becomes the lower end, not midpoint + 1,
                        ' so the bounds stay inclusive.
                        tempMin = index

                        ' The upper end is checked for an exact match here because the midpoint
                        ' never lands on it until the window is an adjacent pair. For example, a
                        ' match at column Qty-1 on the first pass is found by this test.
                        If t1 = MyAllFixedTraceDataCANID_order(DeviceNo)(0, tempMax) Then
                            ' Same three-way timestamp handling as the midpoint match, applied to
                            ' the column at tempMax.
                            If timestamp > MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) Then 'if time stamp increase
                                'tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = timestamp - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax))
                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = timestamp 'time stamp 

                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) + 1

                            ElseIf timestamp < MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) Then 'if time stamp increase 1 then reset to zero
                                ''tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = &H8000000 'for increases 1 
                                ' Wrapped-counter interval for the tempMax entry: &H8000000 minus
                                ' the old timestamp plus the new one.
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax))
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) + timestamp

                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = timestamp 'time stamp 

                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) + 1
                            Else
                                ' An equal timestamp gives an interval of 0 while the count still
                                ' rises.
                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = timestamp 'time stamp 
                                'tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = 0 'for increases 1 
                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) + 1
                            End If


                            ' The frame's length, bytes and RTR flag overwrite the tempMax entry's
                            ' stored values under the DLC rule.
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(0)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DLC
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(0)
                            End If
                            If DLC > 1 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(1)
                            End If
                            If DLC > 2 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(2)
                            End If
                            If DLC > 3 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(3)
                            End If
                            If DLC > 4 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(4)
                            End If
                            If DLC > 5 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(5)
                            End If
                            If DLC > 6 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(6)
                            End If
                            If DLC > 7 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = DataArray(7)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)) = IIf(RTR = True, 1, 0)

                            ' Returns the data column already holding this key.
                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMax)
                        End If

                        ' The window is down to one column or an adjacent pair with no match, so
                        ' t1 lies strictly between key(index) and the key after it, and it belongs
                        ' at index + 1.
                        If tempMin = tempMax OrElse tempMax = tempMin + 1 Then
                            'copy dim of arr
                            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                            ' Columns index+1 to Qty-1 move up one place, top first. When index is
                            ' Qty-1 the start is above the end and the loop does not run.
                            For i = Qty To index + 2 Step -1
                                MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, i - 1)
                                MyAllFixedTraceDataCANID_order(DeviceNo)(1, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, i - 1)
                            Next

                            ' Worked case: for keys &H70500, &H60100, &H58143, &H18100 and t1 =
                            ' &H58200, the search probes 2, narrows to 0..2, probes 1, then sets
                            ' tempMin to 1. It inserts at column 2, giving &H70500, &H60100,
                            ' &H58200, &H58143, &H18100.
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, index + 1) = t1
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, index + 1) = index4MyFixedTraceDataCANOpen(DeviceNo)


                            'save others info
                            MyFixedTraceDataCANOpen(DeviceNo)(0, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0)
                            ' The new data column gets the same ID fields as in the other insert
                            ' branches.
                            MyFixedTraceDataCANOpen(DeviceNo)(1, index4MyFixedTraceDataCANOpen(DeviceNo)) = (CANID >> 7) And &HF
                            MyFixedTraceDataCANOpen(DeviceNo)(2, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7F
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(3, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(4, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7FF


                            ' Length and DLC-gated data bytes for the new column.
                            MyFixedTraceDataCANOpen(DeviceNo)(5, index4MyFixedTraceDataCANOpen(DeviceNo)) = DLC
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(6, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                            End If
                            If DLC > 1 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(7, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(1)
                            End If
                            If DLC > 2 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(8, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(2)
                            End If
                            If DLC > 3 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(9, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(3)
                            End If
                            If DLC > 4 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(10, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(4)
                            End If
                            If DLC > 5 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(11, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(5)
                            End If
                            If DLC > 6 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(12, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(6)
                            End If
                            If DLC > 7 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(13, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(7)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(14, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf(RTR = True, 1, 0)

                            ' A new entry starts with its own timestamp, an interval of 0 and a
                            ' count of 1.
                            MyFixedTraceDataCANOpen(DeviceNo)(15, index4MyFixedTraceDataCANOpen(DeviceNo)) = timestamp 'time stamp 

                            'cal timeinterval 
                            MyFixedTraceDataCANOpen(DeviceNo)(16, index4MyFixedTraceDataCANOpen(DeviceNo)) = 0
                            'cal count
                            MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo)) = 1

                            'copy dim of arr
                            ReDim Preserve MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo) + 1)
                            ' The data array is grown before the counter moves, keeping one spare
                            ' column for the next insert.
                            index4MyFixedTraceDataCANOpen(DeviceNo) = index4MyFixedTraceDataCANOpen(DeviceNo) + 1

                            ' Returns the data column just created.
                            Return index4MyFixedTraceDataCANOpen(DeviceNo) - 1
                        End If

                    ElseIf t1 > MyAllFixedTraceDataCANID_order(DeviceNo)(0, index) Then
                        ' A larger t1 lies before the midpoint, so the midpoint becomes the
                        ' inclusive upper end.
                        tempMax = index


                        ' The lower end is checked for an exact match, which the midpoint,
                        ' rounding up, does not reach while the window is wider than a pair.
                        If t1 = MyAllFixedTraceDataCANID_order(DeviceNo)(0, tempMin) Then
                            ' Same three-way timestamp handling, applied to the column at tempMin.
                            If timestamp > MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) Then 'if time stamp increase
                                'tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = timestamp - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin))
                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = timestamp 'time stamp 

                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) + 1

                            ElseIf timestamp < MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) Then 'if time stamp increase 1 then reset to zero
                                ''tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = &H8000000 'for increases 1 
                                ' Wrapped-counter interval for the tempMin entry, computed as in
                                ' the other two match branches.
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) - MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin))
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) + timestamp

                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = timestamp 'time stamp 

                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) + 1
                            Else
                                ' An equal timestamp gives an interval of 0 and one more in the
                                ' count.
                                MyFixedTraceDataCANOpen(DeviceNo)(15, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = timestamp 'time stamp 
                                'tinh toan time interval
                                MyFixedTraceDataCANOpen(DeviceNo)(16, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = 0 'for increases 1 
                                MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = MyFixedTraceDataCANOpen(DeviceNo)(17, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) + 1
                            End If


                            ' Length, bytes and RTR from the new frame replace the stored ones
                            ' under the DLC rule.
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(3, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(0)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(5, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DLC
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(6, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(0)
                            End If
                            If DLC > 1 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(7, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(1)
                            End If
                            If DLC > 2 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(8, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(2)
                            End If
                            If DLC > 3 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(9, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(3)
                            End If
                            If DLC > 4 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(10, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(4)
                            End If
                            If DLC > 5 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(11, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(5)
                            End If
                            If DLC > 6 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(12, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(6)
                            End If
                            If DLC > 7 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(13, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = DataArray(7)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(14, MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)) = IIf(RTR = True, 1, 0)

                            ' Returns the data column already holding this key.
                            Return MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin)
                        End If

                        ' With no match between the adjacent ends, t1 sits between key(tempMin)
                        ' and key(tempMax), so it goes at tempMin + 1, which is the current index.
                        If tempMin = tempMax OrElse tempMax = tempMin + 1 Then
                            'copy dim of arr
                            ReDim Preserve MyAllFixedTraceDataCANID_order(DeviceNo)(1, Qty + 1)
                            ' Columns tempMin+1 to Qty-1 move up one place, top first, to free
                            ' column tempMin + 1.
                            For i = Qty To tempMin + 2 Step -1
                                MyAllFixedTraceDataCANID_order(DeviceNo)(0, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(0, i - 1)
                                MyAllFixedTraceDataCANID_order(DeviceNo)(1, i) = MyAllFixedTraceDataCANID_order(DeviceNo)(1, i - 1)
                            Next

                            ' The new key and its data column take the freed slot, keeping the
                            ' order array descending.
                            MyAllFixedTraceDataCANID_order(DeviceNo)(0, tempMin + 1) = t1
                            MyAllFixedTraceDataCANID_order(DeviceNo)(1, tempMin + 1) = index4MyFixedTraceDataCANOpen(DeviceNo)


                            'save others info
                            MyFixedTraceDataCANOpen(DeviceNo)(0, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf((CANID And &H20000000) = &H20000000, 1, 0)
                            ' The new data column is filled with the same layout as the other
                            ' insert branches.
                            MyFixedTraceDataCANOpen(DeviceNo)(1, index4MyFixedTraceDataCANOpen(DeviceNo)) = (CANID >> 7) And &HF
                            MyFixedTraceDataCANOpen(DeviceNo)(2, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7F
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(3, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(4, index4MyFixedTraceDataCANOpen(DeviceNo)) = CANID And &H7FF


                            ' Only bytes covered by DLC are stored in rows 6 to 13.
                            MyFixedTraceDataCANOpen(DeviceNo)(5, index4MyFixedTraceDataCANOpen(DeviceNo)) = DLC
                            If DLC > 0 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(6, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(0)
                            End If
                            If DLC > 1 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(7, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(1)
                            End If
                            If DLC > 2 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(8, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(2)
                            End If
                            If DLC > 3 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(9, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(3)
                            End If
                            If DLC > 4 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(10, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(4)
                            End If
                            If DLC > 5 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(11, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(5)
                            End If
                            If DLC > 6 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(12, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(6)
                            End If
                            If DLC > 7 Then
                                MyFixedTraceDataCANOpen(DeviceNo)(13, index4MyFixedTraceDataCANOpen(DeviceNo)) = DataArray(7)
                            End If
                            MyFixedTraceDataCANOpen(DeviceNo)(14, index4MyFixedTraceDataCANOpen(DeviceNo)) = IIf(RTR = True, 1, 0)

                            ' A new entry starts its own timing at this frame.
                            MyFixedTraceDataCANOpen(DeviceNo)(15, index4MyFixedTraceDataCANOpen(DeviceNo)) = timestamp 'time stamp 

                            'cal timeinterval 
                            MyFixedTraceDataCANOpen(DeviceNo)(16, index4MyFixedTraceDataCANOpen(DeviceNo)) = 0
                            'cal count
                            MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo)) = 1

                            'copy dim of arr
                            ReDim Preserve MyFixedTraceDataCANOpen(DeviceNo)(17, index4MyFixedTraceDataCANOpen(DeviceNo) + 1)
                            ' The growth before the increment keeps the spare-column rule that
                            ' every insert branch relies on.
                            index4MyFixedTraceDataCANOpen(DeviceNo) = index4MyFixedTraceDataCANOpen(DeviceNo) + 1

                            ' Returns the newly created data column.
                            Return index4MyFixedTraceDataCANOpen(DeviceNo) - 1

                        End If

                    End If

                End While

            End If
        End If
    End Function

End Class
