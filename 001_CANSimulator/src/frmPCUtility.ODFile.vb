Imports System.IO
Imports System.IO.Ports
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form


    Private Sub UseODFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UseODFileToolStripMenuItem.Click
        ' Each time a file is chosen, the whole object dictionary for all four device slots is
        ' replaced, and any open OD_Communication views are rebuilt so they show the new data.
        ' Device configuration is then re-imposed on the loaded entries, and the receive-ID order
        ' is re-sorted.
        Dim OD_File_Dialog As New OpenFileDialog
        Dim formatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim stream As System.IO.FileStream
        Dim varia As Integer()
        Dim FormID As OD_Communication
        Dim FormArrayLength As Integer
        Dim varItem As Windows.Forms.Form

        OD_File_Dialog.Filter = "Object Dictionary(*.od)|*.od"

        If OD_File_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            Dim loaded As New System.Collections.Generic.Queue(Of Object)
            stream = OD_File_Dialog.OpenFile()
            ' The binder is built around OD_Item_Struct, and the formatter resolves every stored
            ' object's type through it.
            formatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter With {.Binder = New StoredStructureBinder(GetType(OD_Item_Struct))}
            Try
                ' The file is read as one flat sequence of 4 × (20 + 48 + 176 + 48 + 176 + 127) =
                ' 2380 objects, in the same order the save handlers write them. Everything is
                ' buffered in the queue before any dictionary array is touched, so a failing read
                ' leaves the current dictionary unchanged. The exception still propagates after
                ' the stream is closed.
                For n As Integer = 1 To 4 * (20 + 48 + 176 + 48 + 176 + 127)
                    loaded.Enqueue(formatter.Deserialize(stream))
                Next
            Finally
                stream.Close()
            End Try
            ' Eleven slots (indices 0 to 10) record the OD_type of each open view, so the same
            ' kinds of view can be reopened after loading.
            ReDim varia(10)
            FormArrayLength = 0
            ' Every open OD_Communication child is closed here, including any beyond the eleventh,
            ' because each one shows data that is about to be replaced.
            For Each varItem In Me.MdiChildren
                If varItem.GetType Is GetType(OD_Communication) Then
                    ' Only the first eleven views have their type recorded, and the count is
                    ' clamped to 11 so the reopen loop below never reads past varia(10).
                    If FormArrayLength <= 10 Then
                        varia(FormArrayLength) = CType(varItem, OD_Communication).OD_type
                    End If
                    FormArrayLength += 1
                    If FormArrayLength >= 11 Then
                        FormArrayLength = 11
                    End If
                    CType(varItem, OD_Communication).Close()
                    varItem = Nothing

                End If
            Next


            ' The path is remembered so that a later plain Save writes back to this same file
            ' without asking.
            FileName4OD = OD_File_Dialog.FileName

            ' Dequeuing in exactly the save order is required: per device slot, 20 profile
            ' entries, 48 RPDO communication, 176 RPDO mapping, 48 TPDO communication, 176 TPDO
            ' mapping, then 127 manufacturer entries.
            For i As Integer = 0 To 3
                For j As Integer = 0 To 19
                    OD4CommunicationProfile(i, j) = loaded.Dequeue()
                Next
                For j As Integer = 0 To 47
                    OD4RPDOCom(i, j) = loaded.Dequeue()
                Next
                For j As Integer = 0 To 175
                    OD4RPDOMapping(i, j) = loaded.Dequeue()
                Next
                For j As Integer = 0 To 47
                    OD4TPDOCom(i, j) = loaded.Dequeue()
                Next
                For j As Integer = 0 To 175
                    OD4TPDOMapping(i, j) = loaded.Dequeue()
                Next
                For j As Integer = 0 To 126
                    OD4Mfg(i, j) = loaded.Dequeue()
                Next

                ' Each RPDO occupies three consecutive communication entries, and its third entry
                ' (offset 2) holds the transmission type. For example, RPDO 1 reads entry 5.
                If ConFigDevice.RPDOQty(i) > 0 Then
                    For j As Integer = 0 To ConFigDevice.RPDOQty(i) - 1
                        ' Transmission types 0 to 240 are taken as synchronous, and the value is
                        ' kept as the sync count. A value of 1 gives Sync = True and SyncQty = 1,
                        ' while 255 gives False and 0.
                        If OD4RPDOCom(i, 3 * j + 2).Value4Integer <= 240 Then
                            RPDO_Sync(i, j) = True
                            RPDO_SyncQty(i, j) = OD4RPDOCom(i, 3 * j + 2).Value4Integer
                        Else
                            RPDO_Sync(i, j) = False
                            RPDO_SyncQty(i, j) = 0
                        End If

                    Next
                End If
            Next

            ' The sync ID comes only from device slot 0, entry 7, and the same value is copied
            ' into column 2 of every device's receive-ID table below.
            CANOpen_SyncID = OD4CommunicationProfile(0, 7).Value4Integer

            ' The TPDO sync flag is decided only from device 0's first TPDO transmission type.
            ' Values below 253 count as synchronous.
            If OD4TPDOCom(0, 2).Value4Integer < 253 Then
                TPDO_Sync = True
            Else
                TPDO_Sync = False
            End If

            ConFigDevice.RxCANID4CANOpen(0, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ConFigDevice.RxCANID4CANOpen(1, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ConFigDevice.RxCANID4CANOpen(2, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ConFigDevice.RxCANID4CANOpen(3, 2) = OD4CommunicationProfile(0, 7).Value4Integer

            ' The device configuration is applied after the file's values, so configured PDO
            ' counts, COB-IDs and input quantities override whatever the file held.
            OverWrieOD_By_DeviceConfig()

            ' This must run after the overwrite, because it works from the transmission types as
            ' they stand once the configuration is applied.
            SetPDOEnabledByTransmitType()

            If FormArrayLength > 0 Then

                For i As Integer = 0 To FormArrayLength - 1
                    ' Each recorded type maps to a fixed view size: 0 → 20, 1 → 48, 2 → 176, 3 →
                    ' 48, 4 → 176, 5 → 127 entries. These match the array widths loaded above.
                    If varia(i) = 0 Then
                        FormID = New OD_Communication(Me, 20, 0)
                        FormID.Text = "Communication Profile"
                        FormID.MdiParent = Me
                        FormID.Show()
                        ' Tabs for device slots beyond DeviceQty are removed after Show. For
                        ' example, DeviceQty 2 keeps TabPage1 and TabPage2 only.
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    ElseIf varia(i) = 1 Then
                        FormID = New OD_Communication(Me, 48, 1)
                        FormID.Text = "RPDO Communication Parameter"
                        FormID.MdiParent = Me
                        FormID.Show()
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    ElseIf varia(i) = 2 Then
                        FormID = New OD_Communication(Me, 176, 2)
                        FormID.Text = "RPDO Mapping Parameter"
                        FormID.MdiParent = Me
                        FormID.Show()
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    ElseIf varia(i) = 3 Then
                        FormID = New OD_Communication(Me, 48, 3)
                        FormID.Text = "TPDO Communication Parameter"
                        FormID.MdiParent = Me
                        FormID.Show()
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    ElseIf varia(i) = 4 Then
                        FormID = New OD_Communication(Me, 176, 4)
                        FormID.Text = "TPDO Mapping Parameter"
                        FormID.MdiParent = Me
                        FormID.Show()
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    ElseIf varia(i) = 5 Then
                        FormID = New OD_Communication(Me, 127, 5)
                        FormID.Text = "Manufacturer Specific Profile"
                        FormID.MdiParent = Me
                        FormID.Show()
                        If ConFigDevice.DeviceQty = 1 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage2)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 2 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage3)
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        ElseIf ConFigDevice.DeviceQty = 3 Then
                            FormID.TabControl1.TabPages.Remove(FormID.TabPage4)
                        End If
                    End If

                Next
            End If

            ' temp is a Byte, so the entries of RxCANID_order must fit in 0 to 255.
            Dim temp As Byte

            ' Per device, the first RPDOQty + 4 entries of RxCANID_order are bubble-sorted so that
            ' they index RxCANID4CANOpen in descending CAN ID order. Only the index list is
            ' permuted; the IDs themselves stay in place.
            For i As Integer = 0 To ConFigDevice.DeviceQty - 1
                For j As Integer = 0 To ConFigDevice.RPDOQty(i) + 4 - 2
                    For k As Integer = ConFigDevice.RPDOQty(i) + 4 - 1 To j Step -1
                        For m As Integer = 0 To k - j - 1
                            ' A swap happens when the later position refers to a larger ID, so
                            ' larger IDs move toward the front. With RPDOQty 2, positions 0 to 5
                            ' are sorted.
                            If ConFigDevice.RxCANID4CANOpen(i, RxCANID_order(i)(k - m)) > ConFigDevice.RxCANID4CANOpen(i, RxCANID_order(i)(k - m - 1)) Then
                                temp = RxCANID_order(i)(k - m)
                                RxCANID_order(i)(k - m) = RxCANID_order(i)(k - m - 1)
                                RxCANID_order(i)(k - m - 1) = temp
                            End If
                        Next
                    Next
                Next

            Next

            ' After a load, both save commands are left disabled by this handler.
            SaveODFileToolStripMenuItem.Enabled = False
            SaveODFileAToolStripMenuItem.Enabled = False

        End If
    End Sub

    ''' <summary>
    ''' Forces the device configuration onto the dictionary of each configured device slot. It marks
    ''' entries beyond the configured PDO and input counts as Deleted, restores entries within them,
    ''' and sets counts, COB-IDs and read-only flags. Slots at or above DeviceQty are left
    ''' untouched.
    ''' </summary>
    Friend Sub OverWrieOD_By_DeviceConfig()
        Dim RINGBUFFER_4_RX_Length As Integer
        Dim DInQty_In_OD1 As Integer
        Dim AnalogInputQty_IN_OD1 As Integer

        For i As Integer = 0 To ConFigDevice.DeviceQty - 1

            For j As Integer = 0 To 47
                ' The 48 RPDO communication entries form 16 groups of three, and j \ 3 is the PDO
                ' number. With RPDOQty 2, entries 0 to 5 stay and entries 6 to 47 are deleted.
                If j \ 3 < ConFigDevice.RPDOQty(i) Then
                    'When Add element to RPDO of OD, make it avaliable
                    OD4RPDOCom(i, j).Deleted = False
                    ' Only offsets 0 and 1 are rewritten. Offset 2, the transmission type, keeps
                    ' its loaded or edited value.
                    Select Case j Mod 3
                        Case 0
                            OD4RPDOCom(i, j).Value4Integer = 2
                        Case 1 'COBID is valid, not able to be changed by PC
                            ' The COB-ID always comes from the device configuration and is made
                            ' read-only.
                            OD4RPDOCom(i, j).Value4Integer = ConFigDevice.RPDO(i, j \ 3)
                            OD4RPDOCom(i, j).RO = True
                    End Select

                Else ' >= ConFigDevice.RPDOQty(i)

                    OD4RPDOCom(i, j).Deleted = True

                End If
            Next j

            ' The 176 mapping entries form 16 blocks of eleven: offset 0 holds the number of
            ' mapped objects and offsets 1 to 10 hold the objects.
            For j = 0 To 175
                If j \ 11 >= ConFigDevice.RPDOQty(i) Then
                    OD4RPDOMapping(i, j).Deleted = True
                Else
                    If j Mod 11 = 0 Then
                        OD4RPDOMapping(i, j).Deleted = False
                        ' The block's count is captured at offset 0 and used for the following ten
                        ' entries. This relies on j ascending so that offset 0 is seen first.
                        RINGBUFFER_4_RX_Length = OD4RPDOMapping(i, j).Value4Integer
                    Else
                        ' With a count of 3, offsets 1 to 3 stay and offsets 4 to 10 are deleted.
                        If j Mod 11 <= RINGBUFFER_4_RX_Length Then
                            OD4RPDOMapping(i, j).Deleted = False
                        Else
                            OD4RPDOMapping(i, j).Deleted = True
                        End If
                    End If
                End If
            Next

            'DeviceCfg Ring buffers for TX by Device
            For j = 0 To 47
                ' TPDO entries follow the same three-per-PDO layout as the RPDOs.
                If j \ 3 < ConFigDevice.TPDOQty(i) Then
                    OD4TPDOCom(i, j).Deleted = False
                    Select Case j Mod 3
                        Case 0
                            OD4TPDOCom(i, j).Value4Integer = 2

                        Case 1 'COBID is valid, not able to be changed by PC
                            OD4TPDOCom(i, j).Value4Integer = ConFigDevice.TPDO(i, j \ 3)
                            ' A TPDO COB-ID stays editable only when TPDOWithHW is set for that
                            ' PDO. Otherwise it is read-only.
                            If ConFigDevice.TPDOWithHW(i, j \ 3) = True Then
                                OD4TPDOCom(i, j).RO = False
                            Else
                                OD4TPDOCom(i, j).RO = True
                            End If
                            ' The transmit frame for TPDO n lives in slot n + 3 of the device's
                            ' frame list. It is updated only when that list has been created.
                            If TxCANOpen_g(i) IsNot Nothing Then
                                ' Byte 0 takes bits 7 to 10 of the COB-ID. For example, &H181
                                ' (385) >> 7 = 3, and 3 And 15 = 3.
                                TxCANOpen_g(i)(j \ 3 + 3)(0) = (ConFigDevice.TPDO(i, j \ 3) >> 7) And 15
                                TxCANOpen_g(i)(j \ 3 + 3)(1) = ConFigDevice.TPDO(i, j \ 3) And PRE_OPERATION_CANOPEN
                            End If
                    End Select

                Else
                    OD4TPDOCom(i, j).Deleted = True
                End If
            Next j

            'DeviceCfg Ring Buffers for TX by Device
            For j As Integer = 0 To 175
                If j \ 11 >= ConFigDevice.TPDOQty(i) Then
                    OD4TPDOMapping(i, j).Deleted = True
                Else
                    If j Mod 11 = 0 Then
                        OD4TPDOMapping(i, j).Deleted = False
                        ' The shared count variable is reused for the TPDO mapping blocks, with
                        ' the same eleven-entry layout and rule as the RPDO blocks.
                        RINGBUFFER_4_RX_Length = OD4TPDOMapping(i, j).Value4Integer
                    Else
                        If j Mod 11 <= RINGBUFFER_4_RX_Length Then
                            OD4TPDOMapping(i, j).Deleted = False
                        Else
                            OD4TPDOMapping(i, j).Deleted = True
                        End If
                    End If
                End If
            Next

            'Din and AnalogInput Type
            For j As Integer = 0 To 126
                ' Manufacturer entries 0 to 65 are never changed here.
                If j >= 66 Then
                    ' Entry 66 takes the TPDO count. Entries 67 to 82 stay only up to 66 +
                    ' TPDOQty, so TPDOQty 3 keeps 67, 68 and 69.
                    If j = 66 Then
                        OD4Mfg(i, j).Value4Integer = ConFigDevice.TPDOQty(i)
                    ElseIf j < 83 Then
                        If j <= 66 + ConFigDevice.TPDOQty(i) Then
                            OD4Mfg(i, j).Deleted = False
                        Else
                            OD4Mfg(i, j).Deleted = True
                        End If
                        'QTY parameter
                    ElseIf j < 94 Then
                        ' Entries 83 to 93 are the digital-input block. The count stored in entry
                        ' 83 is read before it may be overwritten, and the later entries of the
                        ' block depend on it.
                        If j = 83 Then
                            DInQty_In_OD1 = OD4Mfg(i, j).Value4Integer
                        End If
                        ' The block is rebuilt only when the configuration has inputs but the
                        ' dictionary has none. It is wiped only in the opposite case. When both
                        ' are non-zero, or both are zero, the loaded flags are kept.
                        If ConFigDevice.DinQty > 0 AndAlso DInQty_In_OD1 = 0 Then
                            If j = 83 Then
                                OD4Mfg(i, j).Value4Integer = ConFigDevice.DinQty
                                OD4Mfg(i, j).Deleted = False
                            ElseIf j <= 83 + ConFigDevice.DinQty Then
                                OD4Mfg(i, j).Deleted = False
                            Else
                                OD4Mfg(i, j).Deleted = True
                            End If
                        ElseIf ConFigDevice.DinQty = 0 AndAlso DInQty_In_OD1 > 0 Then
                            If j = 83 Then
                                OD4Mfg(i, j).Value4Integer = 0
                                OD4Mfg(i, j).Deleted = True
                            Else
                                OD4Mfg(i, j).Deleted = True
                            End If
                        End If
                        'Din Type
                    ElseIf j < 127 Then
                        ' Entries 94 to 126 are the analog-input block. They follow the
                        ' digital-input rule, with entry 94 as the stored count.
                        If j = 94 Then
                            AnalogInputQty_IN_OD1 = OD4Mfg(i, j).Value4Integer
                        End If
                        ' In the rebuild case, each kept entry's Type is recomputed as 7 minus the
                        ' configured type selected by that entry's own value. For example, a
                        ' configured type of 2 gives Type 5.
                        If ConFigDevice.AnalogInputQty > 0 AndAlso AnalogInputQty_IN_OD1 = 0 Then
                            ' config analog input type refer by device config
                            If j = 94 Then
                                OD4Mfg(i, j).Value4Integer = ConFigDevice.AnalogInputQty
                                OD4Mfg(i, j).Deleted = False
                            ElseIf j <= 94 + ConFigDevice.AnalogInputQty Then
                                OD4Mfg(i, j).Deleted = False
                                'analog input type is associated to device config
                                OD4Mfg(i, j).Type = 7 - ConFigDevice.AnalogInputType(OD4Mfg(i, j).Value4Integer)
                            Else
                                OD4Mfg(i, j).Deleted = True
                            End If
                        ElseIf ConFigDevice.AnalogInputQty = 0 AndAlso AnalogInputQty_IN_OD1 > 0 Then
                            If j = 94 Then
                                ' Because AnalogInputQty is zero in this branch, entry 94 is set
                                ' to 0 and hidden along with the rest of the block.
                                OD4Mfg(i, j).Value4Integer = ConFigDevice.AnalogInputQty
                                OD4Mfg(i, j).Deleted = True
                            Else
                                OD4Mfg(i, j).Deleted = True
                            End If
                        ElseIf j > 94 AndAlso j <= 94 + ConFigDevice.AnalogInputQty Then
                            'analog input type is associated to device config
                            OD4Mfg(i, j).Type = 7 - ConFigDevice.AnalogInputType(OD4Mfg(i, j).Value4Integer)
                        End If

                    End If

                End If

            Next

            'index:1005, 1006
            OD4CommunicationProfile(i, 2).Value4Integer = 0
            ' These two entries are cleared for every configured slot on each overwrite, so values
            ' loaded from a file never survive.
            OD4CommunicationProfile(i, 1).Value4Integer = 0

        Next


    End Sub

    ''' <summary>
    ''' Without a remembered path, saving falls through to Save As, which asks for a file and
    ''' remembers it.
    ''' </summary>
    Private Sub SaveODFileToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveODFileToolStripMenuItem.Click
        If FileName4OD Is Nothing Then
            SaveODFileAToolStripMenuItem_Click(sender, e)
            Return
        End If
        ' FileMode.Create truncates an existing file, so the new content fully replaces it rather
        ' than being appended.
        Dim stream As New System.IO.FileStream(FileName4OD, IO.FileMode.Create, IO.FileAccess.Write)
        Dim formatter As New Runtime.Serialization.Formatters.Binary.BinaryFormatter
        ' All four device slots are written whatever DeviceQty is, in exactly the order and counts
        ' the load handler reads back, 2380 objects in total.
        For i As Integer = 0 To 3
            For j As Integer = 0 To 19
                formatter.Serialize(stream, OD4CommunicationProfile(i, j))
            Next
            For j As Integer = 0 To 47
                formatter.Serialize(stream, OD4RPDOCom(i, j))
            Next
            For j As Integer = 0 To 175
                formatter.Serialize(stream, OD4RPDOMapping(i, j))
            Next
            For j As Integer = 0 To 47
                formatter.Serialize(stream, OD4TPDOCom(i, j))
            Next
            For j As Integer = 0 To 175
                formatter.Serialize(stream, OD4TPDOMapping(i, j))
            Next
            For j As Integer = 0 To 126
                formatter.Serialize(stream, OD4Mfg(i, j))
            Next
        Next

        stream.Close()
    End Sub

    ''' <summary>
    ''' Asks for a target file and writes the full dictionary there. Its write sequence is identical
    ''' to the plain Save, so either handler's output loads back the same way.
    ''' </summary>
    Private Sub SaveODFileAToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveODFileAToolStripMenuItem.Click
        Dim OD_File_Dialog As New SaveFileDialog

        Dim formatter As Runtime.Serialization.Formatters.Binary.BinaryFormatter
        Dim stream As System.IO.FileStream
        OD_File_Dialog.Filter = "Object Dictionary(*.od)|*.od"

        If OD_File_Dialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            ' The path is stored before writing, so later plain Saves go to this file.
            FileName4OD = OD_File_Dialog.FileName
            stream = OD_File_Dialog.OpenFile()
            formatter = New Runtime.Serialization.Formatters.Binary.BinaryFormatter
            For i As Integer = 0 To 3
                For j As Integer = 0 To 19
                    formatter.Serialize(stream, OD4CommunicationProfile(i, j))
                Next
                For j As Integer = 0 To 47
                    formatter.Serialize(stream, OD4RPDOCom(i, j))
                Next
                For j As Integer = 0 To 175
                    formatter.Serialize(stream, OD4RPDOMapping(i, j))
                Next
                For j As Integer = 0 To 47
                    formatter.Serialize(stream, OD4TPDOCom(i, j))
                Next
                For j As Integer = 0 To 175
                    formatter.Serialize(stream, OD4TPDOMapping(i, j))
                Next
                For j As Integer = 0 To 126
                    formatter.Serialize(stream, OD4Mfg(i, j))
                Next
            Next
            stream.Close()
        Else
            ' On cancel, nothing is written and the remembered path stays as it was.
            Return
        End If

    End Sub

End Class
