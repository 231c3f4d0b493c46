Imports Dataweb.NShape
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.IO
Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the whole start-up state in a fixed order. It resolves file names from the command
    ''' line, then loads or builds the device configuration, then loads or builds the CANOpen object
    ''' dictionary when Protocol is 2. Next it creates the four device windows and opens the
    ''' state-machine project, builds the per-device receive orderings and frame buffers, and seeds
    ''' the records exchanged with the external application with their checksums. Last it applies an
    ''' optional virtual serial port and fills the status bar. Almost every later step reads
    ''' ConFigDevice, so the configuration step must stay first.
    ''' </summary>
    Private Sub frmPCUtility_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ToolStripStatusToolEnable.Text = "Disconnected with Simulator    "

        'Do data Load for one time Only

        OpenSoftwareFirstEnter = True

        ' GetCommandLineArgs puts the program path at index 0, so user arguments start at index 1.
        ' In order they are: port name, configuration file, state-machine project file and object
        ' dictionary file. Positions are fixed, so a later argument can only be given together
        ' with all earlier ones.
        Dim myargs() As String = System.Environment.GetCommandLineArgs
        ' InitCOMStr stays Nothing when no port argument is given; the port selection near the end
        ' tests for Nothing before using it.
        Dim Result As Integer, InitCOMStr, ConfigfileName, NshapeStateFileName, ODFileName As String

        ' GetLength(0) is the argument count including the program path, so "> 1" means at least
        ' one user argument is present.
        If myargs.GetLength(0) > 1 Then
            InitCOMStr = myargs(1)
        End If

        If myargs.GetLength(0) > 2 Then
            ConfigfileName = myargs(2)
        Else
            ' A bare file name without a folder is opened relative to the current working
            ' directory, the same directory the state-machine project store uses further down.
            ConfigfileName = "Garneza_Cur.dcfg"
        End If

        If myargs.GetLength(0) > 3 Then
            NshapeStateFileName = myargs(3)
        Else
            NshapeStateFileName = "Garneza_Cur.nspj"
        End If

        If myargs.GetLength(0) > 4 Then
            ODFileName = myargs(4)
        Else
            ODFileName = "Garneza_Cur.od"
        End If

        ' InStr with CompareMethod.Text searches case-insensitively anywhere in the name and
        ' returns 0 only when the text is absent. So "Plant" becomes "Plant.dcfg", while
        ' "PLANT.DCFG" is kept exactly as given.
        Result = InStr(ConfigfileName, ".dcfg", CompareMethod.Text)
        If Result = 0 Then
            ConfigfileName = ConfigfileName & ".dcfg"
        End If
        ' The project name is later cut by its last five characters, taken to be this extension.
        ' For example, "Line" becomes "Line.nspj" here, and later the project name "Line".
        Result = InStr(NshapeStateFileName, ".nspj", CompareMethod.Text)
        If Result = 0 Then
            NshapeStateFileName = NshapeStateFileName & ".nspj"
        End If

        ' The same rule applies to the dictionary file: the extension is appended only when ".od"
        ' occurs nowhere in the name, in any letter case.
        Result = InStr(ODFileName, ".od", CompareMethod.Text)
        If Result = 0 Then
            ODFileName = ODFileName & ".od"
        End If


        'Read default configuration from File
        Try
            ' FileMode.Open throws when the file does not exist. That failure, and any failure
            ' while deserializing or casting, ends in the Catch below, which builds a complete
            ' default configuration instead. Using disposes the stream even when Deserialize
            ' throws.
            Using mstream As New FileStream(ConfigfileName, FileMode.Open, FileAccess.Read)
                ' A single ConFigDeviceStru is read from the stream, using a binder constructed
                ' with that type. If the stream yields any other type, CType throws
                ' InvalidCastException, which also falls back to the defaults.
                Dim mf As New BinaryFormatter With {.Binder = New StoredStructureBinder(GetType(ConFigDeviceStru))}
                ConFigDevice = CType(mf.Deserialize(mstream), ConFigDeviceStru)

                ' A loaded structure may carry no register arrays. ReDim with upper bound 31 gives
                ' 32 elements, indices 0 to 31, the same size the default path allocates, so later
                ' indexing does not meet Nothing.
                If ConFigDevice.FaultRegister Is Nothing Then
                    ReDim ConFigDevice.FaultRegister(31)
                End If

                If ConFigDevice.WarningRegister Is Nothing Then
                    ReDim ConFigDevice.WarningRegister(31)
                End If
                mstream.Close()
            End Using

        Catch ex As Exception
            ' Default configuration: four devices, port COM1, 250000 bit/s, terminator on and
            ' Protocol 1, which the status bar at the end shows as J1939. Because Protocol is 1
            ' here, a first start without a configuration file skips the object-dictionary load
            ' below.
            ConFigDevice.DeviceComPort = "COM1"
            ConFigDevice.DeviceQty = 4
            ConFigDevice.CANBUS_BaudRate = 250000
            ConFigDevice.CANterminatorEnable = True
            ConFigDevice.Protocol = 1
            ConFigDevice.AnalogInputQty = 32
            ' The arrays are sized by MAX_ANALOG_INPUT, but the loop below writes exactly the
            ' first 32 entries, so MAX_ANALOG_INPUT must be at least 32. For example, i = 5 fills
            ' index 4 with the name "Ain5", unit V, scale 1, offset 0 and range 0 to 1000.
            ReDim ConFigDevice.AnalogInputName(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputUnit(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputType(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputEndian(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputScale(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputOffset(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputMin(MAX_ANALOG_INPUT - 1)
            ReDim ConFigDevice.AnalogInputMax(MAX_ANALOG_INPUT - 1)
            For i = 1 To 32
                ConFigDevice.AnalogInputName(i - 1) = "Ain" & i
                ConFigDevice.AnalogInputUnit(i - 1) = "V"
                ConFigDevice.AnalogInputType(i - 1) = 0
                ConFigDevice.AnalogInputEndian(i - 1) = 0
                ConFigDevice.AnalogInputScale(i - 1) = 1.0F
                ConFigDevice.AnalogInputOffset(i - 1) = 0
                ConFigDevice.AnalogInputMin(i - 1) = 0.0F
                ConFigDevice.AnalogInputMax(i - 1) = 1000.0F
            Next
            ' Ten digital inputs are named DIN1 to DIN10 at indices 0 to 9. Any further entries up
            ' to MAX_DIGITAL_INPUT stay Nothing.
            ConFigDevice.DinQty = 10
            ReDim ConFigDevice.DinName(MAX_DIGITAL_INPUT - 1)
            For i = 1 To 10
                ConFigDevice.DinName(i - 1) = "DIN" & i
            Next
            ' The fault and warning counts start at zero, yet the name, DTC and register arrays
            ' are still allocated with 32 elements each. Raising the counts up to 32 later
            ' therefore finds storage already present.
            ConFigDevice.FaultQty = 0
            ConFigDevice.WarningQty = 0
            ReDim ConFigDevice.FaultName(31)
            ReDim ConFigDevice.FaultDTC(31)
            ReDim ConFigDevice.WarningName(31)
            ReDim ConFigDevice.WarningDTC(31)
            ReDim ConFigDevice.FaultRegister(31)
            ReDim ConFigDevice.WarningRegister(31)
            ConFigDevice.Use11BitsCANID = False
            ConFigDevice.RxWatchdogSyncEnable = False
            ConFigDevice.TxWatchdogSyncEnable = False

            ' One receive filter is active and every filter value is 0. Mask indices 0 to 2 are
            ' written by index, so MAX_RX_MASK must be at least 3.
            ConFigDevice.FilterQty = 1
            ReDim ConFigDevice.Filter(MAX_RX_FILTER - 1)
            For i = 1 To MAX_RX_FILTER
                ConFigDevice.Filter(i - 1) = 0
            Next

            ReDim ConFigDevice.Mask(MAX_RX_MASK - 1)

            ConFigDevice.Mask(0) = 0
            ConFigDevice.Mask(1) = 0
            ConFigDevice.Mask(2) = 0
            'fully filter:deal with all frames
            ConFigDevice.FilterUseMask = 0

            ' Rows 0 to 3 are written by index here and in the following loops, so MAX_DEVICE_QTY
            ' must be at least 4. Each device counts one receive ID even though 30 are filled in
            ' below.
            ReDim ConFigDevice.RxCANIDQty(MAX_DEVICE_QTY - 1)
            ConFigDevice.RxCANIDQty(0) = 1
            ConFigDevice.RxCANIDQty(1) = 1
            ConFigDevice.RxCANIDQty(2) = 1
            ConFigDevice.RxCANIDQty(3) = 1
            ReDim ConFigDevice.RxCANID(MAX_DEVICE_QTY - 1, MAX_DEVICE_Rx_CANID_QTY - 1)
            ' Columns 0 to 29 of each device's row get IDs 888 to 917; for example, column 5 holds
            ' 893. This needs MAX_DEVICE_Rx_CANID_QTY of at least 30. With RxCANIDQty at 1, only
            ' 888 takes part in the sort and buffer sizing further down.
            For i = 1 To 30
                ConFigDevice.RxCANID(0, i - 1) = 888 + i - 1
                ConFigDevice.RxCANID(1, i - 1) = 888 + i - 1
                ConFigDevice.RxCANID(2, i - 1) = 888 + i - 1
                ConFigDevice.RxCANID(3, i - 1) = 888 + i - 1
            Next

            ' Every cell of the flag grid is set explicitly to False, covering all devices and all
            ' ID slots.
            ReDim ConFigDevice.Rx_Data1_UsedAs_MessageID(MAX_DEVICE_QTY - 1, MAX_DEVICE_Rx_CANID_QTY - 1)
            For j = 0 To MAX_DEVICE_Rx_CANID_QTY - 1
                For i = 0 To MAX_DEVICE_QTY - 1
                    ConFigDevice.Rx_Data1_UsedAs_MessageID(i, j) = False
                Next
            Next


            ' Every receive and transmit watchdog array gets one element per device, and all are
            ' filled in the single loop below.
            ReDim ConFigDevice.RxWatchdogEnable(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogAsSync(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogCANID(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogDLC(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogMode(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogValueLen(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogValueStartPos(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RxWatchdogPeriods(MAX_DEVICE_QTY - 1)

            ReDim ConFigDevice.TxWatchdogEnable(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogAsSync(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogCANID(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogDLC(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogMode(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogValueLen(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogValueStartPos(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TxWatchdogPeriods(MAX_DEVICE_QTY - 1)
            ' Both watchdogs start disabled, with DLC 8, length 1, start position 1 and a period
            ' of 500. The receive watchdog ID is 777 on every device. The transmit ID is 999 plus
            ' the index: device 0 gets 999 and device 3 gets 1002.
            For i = 0 To MAX_DEVICE_QTY - 1
                ConFigDevice.RxWatchdogEnable(i) = False
                ConFigDevice.RxWatchdogAsSync(i) = False
                ConFigDevice.RxWatchdogCANID(i) = 777
                ConFigDevice.RxWatchdogDLC(i) = 8
                ConFigDevice.RxWatchdogMode(i) = 0
                ConFigDevice.RxWatchdogValueLen(i) = 1
                ConFigDevice.RxWatchdogValueStartPos(i) = 1
                ConFigDevice.RxWatchdogPeriods(i) = 500

                ConFigDevice.TxWatchdogEnable(i) = False
                ConFigDevice.TxWatchdogAsSync(i) = False
                ConFigDevice.TxWatchdogCANID(i) = 999 + i
                ConFigDevice.TxWatchdogDLC(i) = 8
                ConFigDevice.TxWatchdogMode(i) = 0
                ConFigDevice.TxWatchdogValueLen(i) = 1
                ConFigDevice.TxWatchdogValueStartPos(i) = 1
                ConFigDevice.TxWatchdogPeriods(i) = 500
            Next
            'J1939 CANID
            ReDim ConFigDevice.J1939Addr(MAX_DEVICE_QTY - 1)
            ' The J1939 address equals the device index: device 0 has address 0 and device 3 has
            ' address 3. The VIN string is a fixed prefix followed by the index, and DTCFormat is
            ' 3 on all devices.
            ReDim ConFigDevice.VINStr(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.DTCFormat(MAX_DEVICE_QTY - 1)
            For i = 0 To MAX_DEVICE_QTY - 1
                ConFigDevice.J1939Addr(i) = i
                ConFigDevice.VINStr(i) = "EXAMPLE1VEH1CLE0" & i

                ConFigDevice.DTCFormat(i) = 3
            Next


            ' Eight name bytes per device are written at indices 0 to 7, so MAX_DEVICE_NAME_BYTES
            ' must be at least 8. Only byte 4 depends on the device, as 64 plus the index (device
            ' 3 gets 67), which keeps the four default names distinct.
            ReDim ConFigDevice.DeviceName(MAX_DEVICE_QTY - 1, MAX_DEVICE_NAME_BYTES - 1)
            For i = 0 To MAX_DEVICE_QTY - 1
                ConFigDevice.DeviceName(i, 0) = 10

                'J1939 identifier code FVP chassis spec
                ConFigDevice.DeviceName(i, 1) = 26
                'No of ECU instance on Data Bus
                ConFigDevice.DeviceName(i, 2) = 32
                'Function Instance
                ConFigDevice.DeviceName(i, 3) = 0
                'function
                ConFigDevice.DeviceName(i, 4) = 64 + i
                ConFigDevice.DeviceName(i, 5) = 8
                ConFigDevice.DeviceName(i, 6) = 254
                ConFigDevice.DeviceName(i, 7) = 50
            Next
            ' CombinedDIN2Byte(i, j) is simply j + 1, so column 0 holds 1 and column 4 holds 5 on
            ' every device.
            ReDim ConFigDevice.CombinedDIN2Byte(MAX_DEVICE_QTY - 1, MAX_DEVICE_COMBINED_DIN_QTY - 1)
            ReDim ConFigDevice.PGNQty(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.PGN(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNPrio(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNDLC(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData1(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData2(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData3(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData4(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData5(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData6(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData7(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNData8(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)
            ReDim ConFigDevice.PGNRate(MAX_DEVICE_QTY - 1, MAX_DEVICE_PGN_QTY - 1)

            For i = 0 To MAX_DEVICE_QTY - 1
                For j = 0 To MAX_DEVICE_COMBINED_DIN_QTY - 1
                    ConFigDevice.CombinedDIN2Byte(i, j) = j + 1
                Next

                ' All MAX_DEVICE_PGN_QTY rows are filled, but PGNQty marks only the first five as
                ' in use. The PGN is &HF200 plus the column, so column 3 holds &HF203. Data byte 1
                ' holds the column number and bytes 2 to 8 hold -1. Priority is 6, DLC 8 and rate
                ' 500 on all rows.
                ConFigDevice.PGNQty(i) = 5
                For j = 0 To MAX_DEVICE_PGN_QTY - 1
                    ConFigDevice.PGN(i, j) = &HF200 + j
                    ConFigDevice.PGNPrio(i, j) = 6
                    ConFigDevice.PGNDLC(i, j) = 8
                    ConFigDevice.PGNData1(i, j) = j
                    ConFigDevice.PGNData2(i, j) = -1
                    ConFigDevice.PGNData3(i, j) = -1
                    ConFigDevice.PGNData4(i, j) = -1
                    ConFigDevice.PGNData5(i, j) = -1
                    ConFigDevice.PGNData6(i, j) = -1
                    ConFigDevice.PGNData7(i, j) = -1
                    ConFigDevice.PGNData8(i, j) = -1
                    ConFigDevice.PGNRate(i, j) = 500
                Next

            Next
            ' RxCANID4J1939=0x18EAFF00 ,0x18EAFFFD ,0x18EAFF21 for device1
            ' RxCANID4J1939=0x18EAFF00 ,0x18EAFF01 ,0x18EAFF21 for device2
            ReDim ConFigDevice.RxCANID4J1939(MAX_DEVICE_QTY - 1, MAX_DEVICE_RxCANID4J1939_QTY - 1)
            For i = 0 To MAX_DEVICE_QTY - 1
                ' Ten receive IDs are written per device, so MAX_DEVICE_RxCANID4J1939_QTY must be
                ' at least 10. Even columns are the same on all devices. Odd columns OR the
                ' device's J1939 address into the low byte; the shift by zero leaves the address
                ' unchanged. For example, device 1 gets &HEEFF01 in column 1 and &HEC0001 in
                ' column 3.
                ConFigDevice.RxCANID4J1939(i, 0) = &HEEFFFE
                ConFigDevice.RxCANID4J1939(i, 1) = &HEEFF00 Or ConFigDevice.J1939Addr(i)
                ConFigDevice.RxCANID4J1939(i, 2) = &HECFF00
                ConFigDevice.RxCANID4J1939(i, 3) = &HEC0000 Or (ConFigDevice.J1939Addr(i) << 0)
                ConFigDevice.RxCANID4J1939(i, 4) = &HEBFF00
                ConFigDevice.RxCANID4J1939(i, 5) = &HEB0000 Or (ConFigDevice.J1939Addr(i) << 0)
                ConFigDevice.RxCANID4J1939(i, 6) = &HEAFF00
                ConFigDevice.RxCANID4J1939(i, 7) = &HEA0000 Or (ConFigDevice.J1939Addr(i) << 0)
                ConFigDevice.RxCANID4J1939(i, 8) = &HE8FF00
                ConFigDevice.RxCANID4J1939(i, 9) = &HE80000 Or (ConFigDevice.J1939Addr(i) << 0)
            Next


            ' CANOpen defaults: each device's node ID is its index plus one, and each device has
            ' four receive PDOs and four transmit PDOs.
            ReDim ConFigDevice.NodeID(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RPDOQty(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.TPDOQty(MAX_DEVICE_QTY - 1)
            ReDim ConFigDevice.RPDO(MAX_DEVICE_QTY - 1, MAX_DEVICE_PDO_QTY - 1)
            ReDim ConFigDevice.TPDO(MAX_DEVICE_QTY - 1, MAX_DEVICE_PDO_QTY - 1)
            ReDim ConFigDevice.TPDOWithHW(MAX_DEVICE_QTY - 1, MAX_DEVICE_PDO_QTY - 1)
            For i = 0 To MAX_DEVICE_QTY - 1
                ConFigDevice.NodeID(i) = i + 1
                ConFigDevice.RPDOQty(i) = 4
                ConFigDevice.TPDOQty(i) = 4
                For j = 0 To 15
                    ' In VB, << binds more loosely than + and *, so the first term is (4 + 2 * (j
                    ' Mod 4)) shifted left by 7. For node 1 and j = 0 to 3 this gives RPDO &H201,
                    ' &H301, &H401, &H501 and TPDO &H181, &H281, &H381, &H481. For j of 4 and
                    ' above, j \ 4 adds 1 to 3 and 100 is added too: j = 5 on node 1 gives 768 + 1
                    ' + 1 + 100 = 870. The loop runs to 15, so MAX_DEVICE_PDO_QTY must be at least
                    ' 16.
                    ConFigDevice.RPDO(i, j) = (4 + 2 * (j Mod 4) << 7) + i + 1 + (j \ 4)
                    ConFigDevice.TPDO(i, j) = (3 + 2 * (j Mod 4) << 7) + i + 1 + (j \ 4)
                    If j > 3 Then
                        ConFigDevice.RPDO(i, j) = ConFigDevice.RPDO(i, j) + 100
                        ConFigDevice.TPDO(i, j) = ConFigDevice.TPDO(i, j) + 100
                    End If
                    ConFigDevice.TPDOWithHW(i, j) = False
                Next
            Next
            ' RxCANID4CANOpen = 0x5FF , 0x700, 0x280+ NodeID, 0x080+ NodeID ,0x180+NodeID 0x180+NodeID 0x280+NodeID. 0x380+NodeID, 0x480+NodeID, 0x580+NodeID
            ReDim ConFigDevice.RxCANID4CANOpen(MAX_DEVICE_QTY - 1, MAX_DEVICE_RxCANID4CANOpen_QTY - 1)
            For i = 0 To MAX_DEVICE_QTY - 1

                ' Protocol was set to 1 above, so this block does not run on the default path.
                ' RxCANID4CANOpen stays all zero there until the Protocol 2 code further down
                ' writes column 2.
                If ConFigDevice.Protocol = 2 Then

                    ' Column 0 is &H600 ORed with the node ID, so node 3 gives &H603. Columns 1 to
                    ' 3 hold the fixed values shown. The RPDO IDs follow from column 4 on, so four
                    ' RPDOs fill columns 4 to 7.
                    ConFigDevice.RxCANID4CANOpen(i, 0) = &H600 Or ConFigDevice.NodeID(i)     'SDO
                    ConFigDevice.RxCANID4CANOpen(i, 1) = 256
                    ConFigDevice.RxCANID4CANOpen(i, 2) = 128
                    ConFigDevice.RxCANID4CANOpen(i, 3) = 0

                    For j = 0 To ConFigDevice.RPDOQty(i) - 1
                        ConFigDevice.RxCANID4CANOpen(i, j + 4) = ConFigDevice.RPDO(i, j)

                    Next
                    For j = 0 To ConFigDevice.TPDOQty(i) - 1
                        ConFigDevice.TPDOWithHW(i, j) = False
                    Next
                End If

            Next


        End Try
        ' Only Protocol 2 uses an object dictionary. It is read after the configuration because
        ' the sync flags below need RPDOQty from ConFigDevice.
        If ConFigDevice.Protocol = 2 Then
            'Read default CANOpen OD  from File
            Try
                ' The dictionary file is a sequence of OD_Item_Struct records, read with one
                ' Deserialize per item. For each device, in turn, come the communication profile,
                ' RPDO communication (3 per RPDO), RPDO mapping (11 per RPDO), TPDO communication,
                ' TPDO mapping and the manufacturer entries. Whatever writes the file must use the
                ' same counts and order. A short or mismatched file throws and falls back to
                ' SetDefaultOD.
                Using mstream As New FileStream(ODFileName, FileMode.Open, FileAccess.Read)
                    Dim mf As New BinaryFormatter With {.Binder = New StoredStructureBinder(GetType(OD_Item_Struct))}
                    Dim i, j, k As Integer
                    For i = 0 To MAX_DEVICE_QTY - 1
                        For j = 0 To MAX_Communication_OD_ID - 1
                            ' Each item is cast to OD_Item_Struct as it is read, so a record of
                            ' another type throws here and sends the whole load into the Catch.
                            OD4CommunicationProfile(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next
                        For j = 0 To MAX_RPDO_Com_ID * 3 - 1
                            OD4RPDOCom(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next
                        For j = 0 To (MAX_RPDO_MAP_ID) * 11 - 1
                            OD4RPDOMapping(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next

                        For j = 0 To MAX_TPDO_Com_ID * 3 - 1
                            OD4TPDOCom(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next
                        For j = 0 To (MAX_TPDO_MAP_ID) * 11 - 1
                            OD4TPDOMapping(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next

                        For j = 0 To MAX_Manufacturer_OD_ID - 1
                            OD4Mfg(i, j) = CType(mf.Deserialize(mstream), OD_Item_Struct)
                        Next

                        'RPDO Sync Enable
                        For k = 0 To ConFigDevice.RPDOQty(i) - 1
                            ' Each RPDO takes three consecutive communication entries, so entry 3k
                            ' + 2 is the transmission-type sub-entry of RPDO k; RPDO 1 uses entry
                            ' 5. A value of 240 or less sets the RPDO synchronous and stores that
                            ' value as its count. A larger value such as &HFF clears both.
                            If OD4RPDOCom(i, 3 * k + 2).Value4Integer <= 240 Then
                                RPDO_Sync(i, k) = True
                                RPDO_SyncQty(i, k) = OD4RPDOCom(i, 3 * k + 2).Value4Integer
                            Else
                                RPDO_Sync(i, k) = False
                                RPDO_SyncQty(i, k) = 0
                            End If

                        Next

                    Next
                    ' The sync COB-ID and the TPDO sync flag come from device 0 only. Entry 7 is
                    ' the sync COB-ID position in the default layout, and TPDO entry 2 is the
                    ' first TPDO's transmission type. TPDO_Sync is True when that type is below
                    ' 253: a type of 1 gives True, and 255 gives False.
                    CANOpen_SyncID = OD4CommunicationProfile(0, 7).Value4Integer
                    TPDO_Sync = IIf(OD4TPDOCom(0, 2).Value4Integer < 253, True, False)
                    mstream.Close()
                End Using
            Catch ex As Exception
                ' Any failure, including one after part of the file was read, rebuilds the
                ' dictionary through SetDefaultOD. SetDefaultOD also sets CANOpen_SyncID, the RPDO
                ' sync flags and TPDO_Sync itself, so this path still leaves them consistent.
                SetDefaultOD()
            End Try


            ' This is reached on both the loaded and the default path, so it always works on a
            ' dictionary that is fully in place.
            OverWrieOD_By_DeviceConfig()

            'NODE ID is fixed, RxCANID4CANOpen(j,0)=NodeID(j)
            ConFigDevice.RxCANID4CANOpen(0, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ' Column 2 of every device's CANOpen receive list takes the sync COB-ID from device
            ' 0's entry 7. With the default &H80 that is 128, the same value the default
            ' configuration puts in column 2. Rows 0 to 3 are written regardless of DeviceQty.
            ConFigDevice.RxCANID4CANOpen(1, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ConFigDevice.RxCANID4CANOpen(2, 2) = OD4CommunicationProfile(0, 7).Value4Integer
            ConFigDevice.RxCANID4CANOpen(3, 2) = OD4CommunicationProfile(0, 7).Value4Integer

            ' This must run after the dictionary is final, because it decides PDO enablement from
            ' the COB-ID entries just loaded or rebuilt.
            SetPDOEnabledByTransmitType()


        End If
        'menu here
        SaveODFileToolStripMenuItem.Enabled = False
        ' Both dictionary save items start disabled whatever the protocol; only their visibility,
        ' set below, depends on Protocol being 2.
        SaveODFileAToolStripMenuItem.Enabled = False
        If ConFigDevice.Protocol <> 2 Then
            ObjectDictionaryToolStripMenuItem.Visible = False
            UseODFileToolStripMenuItem.Visible = False
            SaveODFileToolStripMenuItem.Visible = False
            SaveODFileAToolStripMenuItem.Visible = False
        Else
            ObjectDictionaryToolStripMenuItem.Visible = True
            UseODFileToolStripMenuItem.Visible = True
            SaveODFileToolStripMenuItem.Visible = True
            SaveODFileAToolStripMenuItem.Visible = True
        End If


        'Create new sub windows
        frmDevice(0) = New frmState(Me)
        ' Exactly four child windows are created and titled. Later loops index frmDevice by device
        ' number up to DeviceQty - 1, so a configuration must not have more than four devices.
        frmDevice(1) = New frmState(Me)
        frmDevice(2) = New frmState(Me)
        frmDevice(3) = New frmState(Me)

        frmDevice(0).Text = "Device 1"
        frmDevice(1).Text = "Device 2"
        frmDevice(2).Text = "Device 3"
        frmDevice(3).Text = "Device 4"

        'Set main form as the parent window
        frmDevice(0).MdiParent = Me
        frmDevice(1).MdiParent = Me
        frmDevice(2).MdiParent = Me
        frmDevice(3).MdiParent = Me

        ' The project store reads nspj files from the current directory, which is also added as
        ' the library search path, and AutoLoadLibraries lets opening the project pull in the
        ' shape libraries found there.
        XmlStore1.DirectoryName = System.Environment.CurrentDirectory
        XmlStore1.FileExtension = "nspj"
        ProjectNShape.Name = "Garneza_Empty"
        'mymylibrary (Nshape) is located here
        ProjectNShape.LibrarySearchPaths.Add(XmlStore1.DirectoryName)
        ProjectNShape.AutoLoadLibraries = True
        'Load myProject.xml file here
        ProjectNShape.Open()
        ' The project is opened and closed once under the fixed empty name. It is then renamed to
        ' the state file name without its last five characters and reopened below. For example,
        ' "Line.nspj" gives the project name "Line".
        ProjectNShape.Close()
        ProjectNShape.Name = NshapeStateFileName.Substring(0, Len(NshapeStateFileName) - 5)
        ' FileName4StateMachine keeps the full name including the extension, unlike the project
        ' name set just above.
        FileName4StateMachine = NshapeStateFileName


        ProjectNShape.Open()
        ' Device windows are shown from the last to the first. For each one, dirty(i) is a
        ' separate array whose upper bound equals the diagram's shape count, so it holds Count + 1
        ' flags. The loop sets only the first Count of them to True.
        For i = ConFigDevice.DeviceQty - 1 To 0 Step -1

            frmDevice(i).Show()

            ReDim dirty(i)(frmDevice(i).DisplayNshape.Diagram.Shapes.Count)
            For j = 0 To frmDevice(i).DisplayNshape.Diagram.Shapes.Count - 1
                Try
                    dirty(i)(j) = True
                Catch ex As Exception

                End Try
            Next
        Next
        ' The initial-state lock menu starts checked only when device 1's window (index 0) already
        ' holds shapes after the project opened.
        If frmDevice(0).DisplayNshape.Diagram.Shapes.Count <> 0 Then
            Me.InitialStateLockToolStripMenuItem.Checked = True
        End If

        ' The script tag file shares the project's base name, so "Line.nspj" leads to "Line.scr".
        resumeScriptTag_frmFile(NshapeStateFileName.Substring(0, Len(NshapeStateFileName) - 5) & ".scr")

        setSecurity_init()
        ' All four per-device modified flags start True while the whole-set flag starts False, and
        ' every save item starts disabled. Rows 0 to 3 are set regardless of DeviceQty.
        StateMachineModified(0) = True
        StateMachineModified(1) = True
        StateMachineModified(2) = True
        StateMachineModified(3) = True
        EntireStateMachine_Modified = False
        SaveAllToolStripMenuItem.Enabled = False
        SaveSettingsToolStripMenuItem.Enabled = False
        SaveSettingsAsToolStripMenuItem.Enabled = False
        SaveStateMToolStripMenu.Enabled = False
        SaveStateMAsToolStripMenuItem.Enabled = False
        ' RxCANID_order(i) is a permutation of positions in the device's receive-ID list. It
        ' starts as the identity 0, 1, 2 and so on, and is then reordered so that it visits the
        ' IDs from the largest value to the smallest.
        If ConFigDevice.Protocol = 0 Then
            For i = 0 To ConFigDevice.DeviceQty - 1
                ReDim RxCANID_order(i)(ConFigDevice.RxCANIDQty(i) - 1)
                For j = 0 To ConFigDevice.RxCANIDQty(i) - 1
                    RxCANID_order(i)(j) = j
                Next
            Next

            '//sort RxCANID  from large value to small value
            Dim markid As Byte
            ' Adjacent positions are swapped only when the later ID is strictly larger, so equal
            ' IDs keep their original order. For example, IDs 888, 900, 890 at positions 0, 1, 2
            ' end as the order 1, 2, 0. The swap temporary markid is a Byte, so position values
            ' must stay within 0 to 255. Devices with fewer than two IDs are skipped.
            For k = 0 To ConFigDevice.DeviceQty - 1
                If ConFigDevice.RxCANIDQty(k) >= 2 Then
                    For i = 0 To ConFigDevice.RxCANIDQty(k) - 2
                        For n = ConFigDevice.RxCANIDQty(k) - 1 To i Step -1
                            For j = 0 To n - i - 1
                                If ConFigDevice.RxCANID(k, RxCANID_order(k)(n - j)) > ConFigDevice.RxCANID(k, RxCANID_order(k)(n - j - 1)) Then
                                    markid = RxCANID_order(k)(n - j)
                                    RxCANID_order(k)(n - j) = RxCANID_order(k)(n - j - 1)
                                    RxCANID_order(k)(n - j - 1) = markid
                                End If
                            Next

                        Next
                    Next
                End If
            Next

        ElseIf ConFigDevice.Protocol = 1 Then
            'j1939
            For i = 0 To ConFigDevice.DeviceQty - 1
                ' For J1939 the order stays the identity over all MAX_DEVICE_RxCANID4J1939_QTY
                ' entries, and no sort is applied.
                ReDim RxCANID_order(i)(MAX_DEVICE_RxCANID4J1939_QTY - 1)
                For j = 0 To MAX_DEVICE_RxCANID4J1939_QTY - 1
                    RxCANID_order(i)(j) = j
                Next
            Next
        Else
            ' This branch covers every Protocol value other than 0 and 1. The list length is
            ' RPDOQty plus MAX_RxCANID4CANOpen_QTY, so four RPDOs add four slots beyond the fixed
            ' CANOpen IDs.
            For i = 0 To ConFigDevice.DeviceQty - 1
                ReDim RxCANID_order(i)(ConFigDevice.RPDOQty(i) + MAX_RxCANID4CANOpen_QTY - 1)
                For j = 0 To ConFigDevice.RPDOQty(i) + MAX_RxCANID4CANOpen_QTY - 1
                    RxCANID_order(i)(j) = j
                Next
            Next

            '//sort RxCANID  from large value to small value
            Dim markid As Byte
            ' The same descending, order-keeping sort is applied, this time over RxCANID4CANOpen
            ' values. No size check is needed: with a list of length 1 the outer loop has no
            ' iterations.
            For k = 0 To ConFigDevice.DeviceQty - 1
                For i = 0 To ConFigDevice.RPDOQty(k) + MAX_RxCANID4CANOpen_QTY - 2
                    For n = ConFigDevice.RPDOQty(k) + MAX_RxCANID4CANOpen_QTY - 1 To i Step -1
                        For j = 0 To n - i - 1
                            If ConFigDevice.RxCANID4CANOpen(k, RxCANID_order(k)(n - j)) > ConFigDevice.RxCANID4CANOpen(k, RxCANID_order(k)(n - j - 1)) Then
                                markid = RxCANID_order(k)(n - j)
                                RxCANID_order(k)(n - j) = RxCANID_order(k)(n - j - 1)
                                RxCANID_order(k)(n - j - 1) = markid
                            End If
                        Next

                    Next
                Next
            Next


        End If
        'store here
        For j = 0 To ConFigDevice.DeviceQty - 1
            ' The receive slot count per device is taken from the order array, so it follows
            ' whichever protocol branch ran above. All three protocols' buffers are allocated for
            ' every device whatever the protocol.
            Dim RxCANID_Qty As Integer = (RxCANID_order(j).Length)
            ReDim RxCANFrame_g(j)(RxCANID_Qty - 1), RxJ1939_g(j)(RxCANID_Qty - 1), RxCANOpen_g(j)(RxCANID_Qty - 1)
            ReDim TxCANFrame_g(j)(MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1), TxJ1939_g(j)(MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1), TxCANOpen_g(j)(MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1)
            ReDim TxCANOpen_g_old(j)(MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1)
            For i = 0 To RxCANID_Qty - 1
                ' ReDim upper bounds are inclusive. Each receive slot holds 66 raw-frame values,
                ' 10 J1939 values and 9 CANOpen values. Each transmit slot holds 66 raw values, 12
                ' J1939 values and 11 CANOpen values, plus an 11-value previous copy.
                ReDim RxCANFrame_g(j)(i)(65), RxJ1939_g(j)(i)(9), RxCANOpen_g(j)(i)(8)
            Next
            For i = 0 To MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1
                ReDim TxCANFrame_g(j)(i)(65), TxJ1939_g(j)(i)(11), TxCANOpen_g(j)(i)(10), TxCANOpen_g_old(j)(i)(10)
            Next
            For i = 0 To RxCANID_Qty - 1
                ' Every slot is seeded in one fixed element per buffer kind. Raw frames get
                ' &H80000000 in element 0. J1939 gets &H80 in element 1 on receive and element 3
                ' on transmit. CANOpen gets &H80 in element 0 on receive and element 2 on
                ' transmit, in both the current and the previous copy.
                RxCANFrame_g(j)(i)(0) = &H80000000UI
                RxJ1939_g(j)(i)(1) = &H80
                RxCANOpen_g(j)(i)(0) = &H80
            Next
            For i = 0 To MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED - 1
                TxCANFrame_g(j)(i)(0) = &H80000000UI
                TxJ1939_g(j)(i)(3) = &H80
                TxCANOpen_g(j)(i)(2) = &H80
                TxCANOpen_g_old(j)(i)(2) = &H80
                ' The first TPDOQty + 3 transmit slots are assigned. Slots 0, 1 and 2 get 14, 11
                ' and 1 with the node ID, and slot 3 + m carries TPDO m. For TPDO &H281, element 0
                ' is bits 7 to 10, (641 >> 7) And &HF = 5, and element 1 is the COB-ID masked with
                ' PRE_OPERATION_CANOPEN. Slots beyond that keep only the seed.
                If i < ConFigDevice.TPDOQty(j) + 3 Then
                    If i = 0 Then
                        TxCANOpen_g(j)(i)(0) = 14
                        TxCANOpen_g(j)(i)(1) = ConFigDevice.NodeID(j)
                    ElseIf i = 1 Then
                        TxCANOpen_g(j)(i)(0) = 11
                        TxCANOpen_g(j)(i)(1) = ConFigDevice.NodeID(j)
                    ElseIf i = 2 Then
                        TxCANOpen_g(j)(i)(0) = &H1
                        TxCANOpen_g(j)(i)(1) = ConFigDevice.NodeID(j)
                    Else
                        TxCANOpen_g(j)(i)(0) = (ConFigDevice.TPDO(j, i - 3) >> 7) And &HF
                        TxCANOpen_g(j)(i)(1) = ConFigDevice.TPDO(j, i - 3) And PRE_OPERATION_CANOPEN
                    End If
                End If
            Next
        Next

        ' Each record's checksum is DeviceNo plus WhichType plus the payload bytes added in pairs,
        ' kept to 16 bits. All payloads start at zero, so the analog, digital, fault and warning
        ' records of device i get i, i + 1, i + 2 and i + 3. The current and previous copies are
        ' set identically.
        Dim myAnalogBytes() As Byte, checksum_temp As UInt32, temp() As Byte
        ReDim myAnalogBytes(3)
        For i = 0 To MAX_DEVICE_QTY - 1
            AnalogFrmExternalApp(i).DeviceNo = i
            AnalogFrmExternalApp_old(i).DeviceNo = i

            AnalogFrmExternalApp(i).WhichType = 0
            AnalogFrmExternalApp_old(i).WhichType = 0

            AnalogFrmExternalApp(i).AnalogNo = 0
            AnalogFrmExternalApp_old(i).AnalogNo = 0

            AnalogFrmExternalApp(i).Analog = 0
            AnalogFrmExternalApp_old(i).Analog = 0
            checksum_temp = i
            ' The first four bytes of the analog value are added as byte 1 plus byte 0, then byte
            ' 3 plus byte 2. With the value 0 nothing is added, so device 2's checksum is 2.
            myAnalogBytes = BitConverter.GetBytes(AnalogFrmExternalApp(i).Analog)
            checksum_temp = checksum_temp + myAnalogBytes(0 + 1) + myAnalogBytes(0)

            checksum_temp = checksum_temp + (myAnalogBytes(2 + 1) + myAnalogBytes(2))

            ' And &HFFFF keeps the low 16 bits, so a running sum of &H1002A would be stored as
            ' &H2A.
            AnalogFrmExternalApp(i).checksum = checksum_temp And &HFFFF
            AnalogFrmExternalApp_old(i).checksum = checksum_temp And &HFFFF

            DinFrmExternalApp(i).DeviceNo = i
            DinFrmExternalApp_old(i).DeviceNo = i

            DinFrmExternalApp(i).WhichType = 1
            DinFrmExternalApp_old(i).WhichType = 1

            DinFrmExternalApp(i).Din = 0
            DinFrmExternalApp_old(i).Din = 0

            ' Digital input 0 plus WhichType 1 plus device index i gives i + 1; device 3 gets 4.
            checksum_temp = i + 1
            DinFrmExternalApp(i).checksum = checksum_temp And &HFFFF
            DinFrmExternalApp_old(i).checksum = checksum_temp And &HFFFF

            FaultFrmExternalApp(i).DeviceNo = i
            FaultFrmExternalApp_old(i).DeviceNo = i

            FaultFrmExternalApp(i).WhichType = 2
            FaultFrmExternalApp_old(i).WhichType = 2

            FaultFrmExternalApp(i).FaultIn = 0
            FaultFrmExternalApp_old(i).FaultIn = 0

            ' Fault input 0 plus WhichType 2 gives the device index plus 2.
            checksum_temp = i + 2
            FaultFrmExternalApp(i).checksum = checksum_temp And &HFFFF
            FaultFrmExternalApp_old(i).checksum = checksum_temp And &HFFFF

            WarnFrmExternalApp(i).DeviceNo = i
            WarnFrmExternalApp_old(i).DeviceNo = i

            WarnFrmExternalApp(i).WhichType = 3
            WarnFrmExternalApp_old(i).WhichType = 3

            WarnFrmExternalApp(i).WarnIn = 0
            WarnFrmExternalApp_old(i).WarnIn = 0

            ' Warning input 0 plus WhichType 3 gives the device index plus 3.
            checksum_temp = i + 3
            WarnFrmExternalApp(i).checksum = checksum_temp And &HFFFF
            WarnFrmExternalApp_old(i).checksum = checksum_temp And &HFFFF

            DataToExternalApp(i).DeviceNo = i
            DataToExternalApp(i).FaultIn = 0
            DataToExternalApp(i).WarnIn = 0
            ' With zero fault and warning inputs, the outgoing record's checksum equals its device
            ' number, for both the current and the previous copy.
            DataToExternalApp(i).checksum = i
            DataToExternalApp_old(i).DeviceNo = i
            DataToExternalApp_old(i).FaultIn = 0
            DataToExternalApp_old(i).WarnIn = 0

            DataToExternalApp_old(i).checksum = i

        Next

        CMDFrmExternalApp.DeviceNo = 255
        CMDFrmExternalApp.Command = 0
        ' Device number 255 with command 0 gives a checksum of 255.
        CMDFrmExternalApp.checksum = CMDFrmExternalApp.DeviceNo + CMDFrmExternalApp.Command

        CMDFrmExternalApp_old.DeviceNo = 255
        CMDFrmExternalApp_old.Command = 0
        CMDFrmExternalApp_old.checksum = CMDFrmExternalApp_old.DeviceNo + CMDFrmExternalApp_old.Command

        DebugToExternalApp.DeviceNo = 255
        ' Both the current and previous debug records get 32-element integer and single arrays,
        ' indices 0 to 31, all zero after ReDim.
        ReDim DebugToExternalApp.Debug(31)
        ReDim DebugToExternalApp.DebugSng(31)
        DebugToExternalApp_old.DeviceNo = 255
        ReDim DebugToExternalApp_old.Debug(31)
        ReDim DebugToExternalApp_old.DebugSng(31)

        ' The checksum starts at device number 255. For each of the 32 single values it adds bytes
        ' 1 and 0, then bytes 3 and 2, masking to 16 bits after each addition. Every value is
        ' zero, so the result is 255. It reads the previous copy's values, which equal the current
        ' ones because both were just allocated.
        checksum_temp = DebugToExternalApp.DeviceNo
        For i = 0 To 31
            temp = BitConverter.GetBytes(DebugToExternalApp_old.DebugSng(i))
            checksum_temp = checksum_temp + temp(0 + 1) + temp(0)
            checksum_temp = checksum_temp And &HFFFF
            checksum_temp = checksum_temp + (temp(2 + 1) + temp(2))
            checksum_temp = checksum_temp And &HFFFF
        Next

        DebugToExternalApp.checksum = checksum_temp
        DebugToExternalApp_old.checksum = checksum_temp

        ' A local reference variable in VB starts as Nothing, so an unmatched port string leaves
        ' mymenutrip Nothing and leads to the message box.
        Dim mymenutrip As ToolStripMenuItem
        If InitCOMStr IsNot Nothing Then

            ' ToUpper makes the match case-insensitive, so "vcom7" selects port 7. Only VCOM1 to
            ' VCOM12 are accepted; "COM3" or "VCOM13" produce the error message.
            InitCOMStr = InitCOMStr.ToUpper
            Select Case InitCOMStr
                Case "VCOM1"
                    mymenutrip = Me.VirtualSerialPort1ToolStripMenuItem
                Case "VCOM2"
                    mymenutrip = Me.VirtualSerialPort2ToolStripMenuItem
                Case "VCOM3"
                    mymenutrip = Me.VirtualSerialPort3ToolStripMenuItem
                Case "VCOM4"
                    mymenutrip = Me.VirtualSerialPort4ToolStripMenuItem
                Case "VCOM5"
                    mymenutrip = Me.VirtualSerialPort5ToolStripMenuItem
                Case "VCOM6"
                    mymenutrip = Me.VirtualSerialPort6ToolStripMenuItem
                Case "VCOM7"
                    mymenutrip = Me.VirtualSerialPort7ToolStripMenuItem
                Case "VCOM8"
                    mymenutrip = Me.VirtualSerialPort8ToolStripMenuItem
                Case "VCOM9"
                    mymenutrip = Me.VirtualSerialPort9ToolStripMenuItem
                Case "VCOM10"
                    mymenutrip = Me.VirtualSerialPort10ToolStripMenuItem
                Case "VCOM11"
                    mymenutrip = Me.VirtualSerialPort11ToolStripMenuItem
                Case "VCOM12"
                    mymenutrip = Me.VirtualSerialPort12ToolStripMenuItem
            End Select
            If mymenutrip IsNot Nothing Then
                ' The existing port click handler is reused, given the chosen menu item as sender
                ' and the Load event's arguments.
                VirtualSerialPort1ToolStripMenuItem_Click(mymenutrip, e)
            Else
                MsgBox("Command Line argument for virtual Serial port must be ""VCOM1"" to ""VCOM12""", MsgBoxStyle.Critical)
            End If
        End If


        ' The status bar shows the loaded or default configuration. Protocol 0 shows CAN Bus, 1
        ' shows J1939, and any other value shows CANOpen, matching the branches above.
        ToolStripStatusCOM_name.Text = ConFigDevice.DeviceComPort & "    "
        If ConFigDevice.Protocol = 0 Then
            ToolStripStatusProtocol.Text = "Protocol: CAN Bus    "
        ElseIf ConFigDevice.Protocol = 1 Then
            ToolStripStatusProtocol.Text = "Protocol: J1939    "
        Else
            ToolStripStatusProtocol.Text = "Protocol: CANOpen    "
        End If
        ' The baud rate is appended as a plain number, giving for example "CAN Baud Rate: 250000
        ' bps".
        ToolStripStatusCANBaudRate.Text = "CAN Baud Rate: " & ConFigDevice.CANBUS_BaudRate & " bps    "

        ' The terminator flag is shown as text, ON when CANterminatorEnable is True and OFF
        ' otherwise.
        If ConFigDevice.CANterminatorEnable = True Then
            ToolStripStatusCANTerminator.Text = "Terminator Resistor ON"
        Else
            ToolStripStatusCANTerminator.Text = "Terminator Resistor OFF"
        End If
    End Sub

    ''' <summary>
    ''' The object dictionary's defaults, as a start under CANOpen without an OD file has them, with
    ''' the sync id and the RPDO/TPDO sync flags that follow from them.
    ''' </summary>
    Friend Sub SetDefaultOD()
        ' All MAX_DEVICE_QTY devices are rebuilt, not only the first DeviceQty. The method reads
        ' RPDOQty, TPDOQty, RPDO, TPDO, DinQty, AnalogInputQty and AnalogInputType from
        ' ConFigDevice, so the configuration must be loaded before it is called. Each entry gets
        ' its index, sub-index, name, type, read-only flag, allowed index window, limits and edit
        ' flags.
        For k = 0 To MAX_DEVICE_QTY - 1
            ' The communication profile occupies fixed positions 0 to 19. Other code reads
            ' position 7 as the sync COB-ID, so these positions must not move. Single-value
            ' entries use sub-index &HFF, while grouped entries use 0 and upward.
            OD4CommunicationProfile(k, 0).Index = &H1000
            OD4CommunicationProfile(k, 0).SubIndex = &HFF
            OD4CommunicationProfile(k, 0).Name = "Device Type"
            OD4CommunicationProfile(k, 0).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 0).RO = True
            OD4CommunicationProfile(k, 0).minIndex = &H1000
            OD4CommunicationProfile(k, 0).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 0).maxSubIndex = 0
            OD4CommunicationProfile(k, 0).Value4Integer = &H4055
            OD4CommunicationProfile(k, 0).IsDigitalInput = False
            OD4CommunicationProfile(k, 0).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 0).CustomerCanEdit = True
            OD4CommunicationProfile(k, 0).minValue = 0
            OD4CommunicationProfile(k, 0).MaxValue = &HFFFFFFFF

            OD4CommunicationProfile(k, 1).Index = &H1001
            OD4CommunicationProfile(k, 1).SubIndex = &HFF
            OD4CommunicationProfile(k, 1).Name = "Error Register"
            OD4CommunicationProfile(k, 1).Type = DATATYPE.UnsignedType8
            OD4CommunicationProfile(k, 1).RO = True
            OD4CommunicationProfile(k, 1).minIndex = &H1000
            OD4CommunicationProfile(k, 1).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 1).maxSubIndex = 0
            OD4CommunicationProfile(k, 1).Value4Integer = 0
            OD4CommunicationProfile(k, 1).IsDigitalInput = False
            OD4CommunicationProfile(k, 1).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 1).CustomerCanEdit = False
            OD4CommunicationProfile(k, 1).minValue = 0
            OD4CommunicationProfile(k, 1).MaxValue = 255


            ' Positions 2 to 6 share index &H1003: a count at sub-index 0 limited to 4, followed
            ' by four read-only error fields at sub-indices 1 to 4.
            OD4CommunicationProfile(k, 2).Index = &H1003
            OD4CommunicationProfile(k, 2).SubIndex = 0
            OD4CommunicationProfile(k, 2).Name = "Error Qty"
            OD4CommunicationProfile(k, 2).Type = DATATYPE.UnsignedType8
            OD4CommunicationProfile(k, 2).RO = True
            OD4CommunicationProfile(k, 2).minIndex = &H1000
            OD4CommunicationProfile(k, 2).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 2).maxSubIndex = 4
            OD4CommunicationProfile(k, 2).Value4Integer = 0
            OD4CommunicationProfile(k, 2).IsDigitalInput = False
            OD4CommunicationProfile(k, 2).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 2).CustomerCanEdit = False
            OD4CommunicationProfile(k, 2).minValue = 0
            OD4CommunicationProfile(k, 2).MaxValue = 4


            OD4CommunicationProfile(k, 3).Index = &H1003
            OD4CommunicationProfile(k, 3).SubIndex = 1
            OD4CommunicationProfile(k, 3).Name = "Standard Error Field"
            OD4CommunicationProfile(k, 3).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 3).RO = True
            OD4CommunicationProfile(k, 3).minIndex = &H1000
            OD4CommunicationProfile(k, 3).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 3).maxSubIndex = 4
            OD4CommunicationProfile(k, 3).Value4Integer = 0
            OD4CommunicationProfile(k, 3).IsDigitalInput = False
            OD4CommunicationProfile(k, 3).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 3).CustomerCanEdit = False
            OD4CommunicationProfile(k, 3).minValue = 0
            OD4CommunicationProfile(k, 3).MaxValue = 65535

            OD4CommunicationProfile(k, 4).Index = &H1003
            OD4CommunicationProfile(k, 4).SubIndex = 2
            OD4CommunicationProfile(k, 4).Name = "Standard Error Field"
            OD4CommunicationProfile(k, 4).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 4).RO = True
            OD4CommunicationProfile(k, 4).minIndex = &H1000
            OD4CommunicationProfile(k, 4).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 4).maxSubIndex = 4
            OD4CommunicationProfile(k, 4).Value4Integer = 0
            OD4CommunicationProfile(k, 4).IsDigitalInput = False
            OD4CommunicationProfile(k, 4).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 4).CustomerCanEdit = False
            OD4CommunicationProfile(k, 4).minValue = 0
            OD4CommunicationProfile(k, 4).MaxValue = 65535

            OD4CommunicationProfile(k, 5).Index = &H1003
            OD4CommunicationProfile(k, 5).SubIndex = 3
            OD4CommunicationProfile(k, 5).Name = "Standard Error Field"
            OD4CommunicationProfile(k, 5).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 5).RO = True
            OD4CommunicationProfile(k, 5).minIndex = &H1000
            OD4CommunicationProfile(k, 5).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 5).maxSubIndex = 4
            OD4CommunicationProfile(k, 5).Value4Integer = 0
            OD4CommunicationProfile(k, 5).IsDigitalInput = False
            OD4CommunicationProfile(k, 5).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 5).CustomerCanEdit = False
            OD4CommunicationProfile(k, 5).minValue = 0
            OD4CommunicationProfile(k, 5).MaxValue = 65535

            OD4CommunicationProfile(k, 6).Index = &H1003
            OD4CommunicationProfile(k, 6).SubIndex = 4
            OD4CommunicationProfile(k, 6).Name = "Standard Error Field"
            OD4CommunicationProfile(k, 6).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 6).RO = True
            OD4CommunicationProfile(k, 6).minIndex = &H1000
            OD4CommunicationProfile(k, 6).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 6).maxSubIndex = 4
            OD4CommunicationProfile(k, 6).Value4Integer = 0
            OD4CommunicationProfile(k, 6).IsDigitalInput = False
            OD4CommunicationProfile(k, 6).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 6).CustomerCanEdit = False
            OD4CommunicationProfile(k, 6).minValue = 0
            OD4CommunicationProfile(k, 6).MaxValue = 65535

            OD4CommunicationProfile(k, 7).Index = &H1005
            OD4CommunicationProfile(k, 7).SubIndex = &HFF
            OD4CommunicationProfile(k, 7).Name = "COB-ID Sync"
            OD4CommunicationProfile(k, 7).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 7).RO = False
            OD4CommunicationProfile(k, 7).minIndex = &H1000
            OD4CommunicationProfile(k, 7).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 7).maxSubIndex = 0
            ' The sync COB-ID defaults to &H80. Its MaxValue 2 ^ 11 - 1 is computed as a Double by
            ' VB's ^ operator and equals 2047, the largest 11-bit value.
            OD4CommunicationProfile(k, 7).Value4Integer = &H80
            OD4CommunicationProfile(k, 7).IsDigitalInput = False
            OD4CommunicationProfile(k, 7).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 7).CustomerCanEdit = True
            OD4CommunicationProfile(k, 7).minValue = 0
            OD4CommunicationProfile(k, 7).MaxValue = 2 ^ 11 - 1
            ' This runs once per device, but every device gets the same &H80, so the global sync
            ' ID ends as &H80 whatever MAX_DEVICE_QTY is.
            CANOpen_SyncID = OD4CommunicationProfile(k, 7).Value4Integer

            OD4CommunicationProfile(k, 8).Index = &H1006
            OD4CommunicationProfile(k, 8).SubIndex = &HFF
            OD4CommunicationProfile(k, 8).Name = "Com cycle Period in uS"
            OD4CommunicationProfile(k, 8).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 8).RO = False
            OD4CommunicationProfile(k, 8).minIndex = &H1000
            OD4CommunicationProfile(k, 8).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 8).maxSubIndex = 0
            ' 100 * 100 gives a value of 10000 for this entry.
            OD4CommunicationProfile(k, 8).Value4Integer = 100 * 100
            OD4CommunicationProfile(k, 8).IsDigitalInput = False
            OD4CommunicationProfile(k, 8).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 8).CustomerCanEdit = True
            OD4CommunicationProfile(k, 8).minValue = 0
            OD4CommunicationProfile(k, 8).MaxValue = &HFFFFFFFF

            OD4CommunicationProfile(k, 9).Index = &H1008
            OD4CommunicationProfile(k, 9).SubIndex = &HFF
            OD4CommunicationProfile(k, 9).Name = "Mfg Device Name"
            OD4CommunicationProfile(k, 9).Type = DATATYPE.Vstring8Double
            OD4CommunicationProfile(k, 9).RO = True
            OD4CommunicationProfile(k, 9).minIndex = &H1000
            OD4CommunicationProfile(k, 9).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 9).maxSubIndex = 0
            ' The name string is a fixed prefix followed by the device index, so each device's
            ' default name differs only in its last digit.
            OD4CommunicationProfile(k, 9).Value4String = "Garneza D" & k
            OD4CommunicationProfile(k, 9).IsDigitalInput = False
            OD4CommunicationProfile(k, 9).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 9).CustomerCanEdit = True
            OD4CommunicationProfile(k, 9).minValue = 0
            OD4CommunicationProfile(k, 9).MaxValue = &HFFFFFFFF


            OD4CommunicationProfile(k, 10).Index = &H1009
            OD4CommunicationProfile(k, 10).SubIndex = &HFF
            OD4CommunicationProfile(k, 10).Name = "Mfg HW Version"
            OD4CommunicationProfile(k, 10).Type = DATATYPE.Vstring8Double
            OD4CommunicationProfile(k, 10).RO = True
            OD4CommunicationProfile(k, 10).minIndex = &H1000
            OD4CommunicationProfile(k, 10).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 10).maxSubIndex = 0
            OD4CommunicationProfile(k, 10).Value4String = "2.0"
            OD4CommunicationProfile(k, 10).IsDigitalInput = False
            OD4CommunicationProfile(k, 10).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 10).CustomerCanEdit = True
            OD4CommunicationProfile(k, 10).minValue = 0
            OD4CommunicationProfile(k, 10).MaxValue = &HFFFFFFFF


            OD4CommunicationProfile(k, 11).Index = &H100A
            OD4CommunicationProfile(k, 11).SubIndex = &HFF
            OD4CommunicationProfile(k, 11).Name = "Mfg SW Version"
            OD4CommunicationProfile(k, 11).Type = DATATYPE.Vstring8Double
            OD4CommunicationProfile(k, 11).RO = True
            OD4CommunicationProfile(k, 11).minIndex = &H1000
            OD4CommunicationProfile(k, 11).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 11).maxSubIndex = 0
            OD4CommunicationProfile(k, 11).Value4String = "2.0"
            OD4CommunicationProfile(k, 11).IsDigitalInput = False
            OD4CommunicationProfile(k, 11).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 11).CustomerCanEdit = True
            OD4CommunicationProfile(k, 11).minValue = 0
            OD4CommunicationProfile(k, 11).MaxValue = &HFFFFFFFF


            OD4CommunicationProfile(k, 12).Index = &H100C
            OD4CommunicationProfile(k, 12).SubIndex = &HFF
            OD4CommunicationProfile(k, 12).Name = "Guard Time (j,ms) "
            OD4CommunicationProfile(k, 12).Type = DATATYPE.UnsignedType16
            OD4CommunicationProfile(k, 12).RO = True
            OD4CommunicationProfile(k, 12).minIndex = &H1000
            OD4CommunicationProfile(k, 12).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 12).maxSubIndex = 0
            OD4CommunicationProfile(k, 12).Value4Integer = 0
            OD4CommunicationProfile(k, 12).IsDigitalInput = False
            OD4CommunicationProfile(k, 12).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 12).CustomerCanEdit = False
            OD4CommunicationProfile(k, 12).minValue = 0
            OD4CommunicationProfile(k, 12).MaxValue = 2 ^ 16 - 1

            OD4CommunicationProfile(k, 13).Index = &H100D
            OD4CommunicationProfile(k, 13).SubIndex = &HFF
            OD4CommunicationProfile(k, 13).Name = "Life Time Factor"
            OD4CommunicationProfile(k, 13).Type = DATATYPE.UnsignedType8
            OD4CommunicationProfile(k, 13).RO = True
            OD4CommunicationProfile(k, 13).minIndex = &H1000
            OD4CommunicationProfile(k, 13).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 13).maxSubIndex = 0
            OD4CommunicationProfile(k, 13).Value4Integer = 0
            OD4CommunicationProfile(k, 13).IsDigitalInput = False
            OD4CommunicationProfile(k, 13).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 13).CustomerCanEdit = False
            OD4CommunicationProfile(k, 13).minValue = 0
            OD4CommunicationProfile(k, 13).MaxValue = 2 ^ 8 - 1

            OD4CommunicationProfile(k, 14).Index = &H1017
            OD4CommunicationProfile(k, 14).SubIndex = &HFF
            OD4CommunicationProfile(k, 14).Name = "Producer Heartbeat Time"
            OD4CommunicationProfile(k, 14).Type = DATATYPE.UnsignedType16
            OD4CommunicationProfile(k, 14).RO = False
            OD4CommunicationProfile(k, 14).minIndex = &H1000
            OD4CommunicationProfile(k, 14).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 14).maxSubIndex = 0
            OD4CommunicationProfile(k, 14).Value4Integer = 500
            OD4CommunicationProfile(k, 14).IsDigitalInput = False
            OD4CommunicationProfile(k, 14).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 14).CustomerCanEdit = True
            OD4CommunicationProfile(k, 14).minValue = 0
            OD4CommunicationProfile(k, 14).MaxValue = 2 ^ 16 - 1

            OD4CommunicationProfile(k, 15).Index = &H1018
            OD4CommunicationProfile(k, 15).SubIndex = &H0
            OD4CommunicationProfile(k, 15).Name = "Identity Qty"
            OD4CommunicationProfile(k, 15).Type = DATATYPE.UnsignedType8
            OD4CommunicationProfile(k, 15).RO = True
            OD4CommunicationProfile(k, 15).minIndex = &H1000
            OD4CommunicationProfile(k, 15).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 15).maxSubIndex = 4
            OD4CommunicationProfile(k, 15).Value4Integer = 4
            OD4CommunicationProfile(k, 15).IsDigitalInput = False
            OD4CommunicationProfile(k, 15).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 15).CustomerCanEdit = True
            OD4CommunicationProfile(k, 15).minValue = 0
            OD4CommunicationProfile(k, 15).MaxValue = 4

            OD4CommunicationProfile(k, 16).Index = &H1018
            OD4CommunicationProfile(k, 16).SubIndex = &H1
            OD4CommunicationProfile(k, 16).Name = "Vendor ID"
            OD4CommunicationProfile(k, 16).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 16).RO = True
            OD4CommunicationProfile(k, 16).minIndex = &H1000
            OD4CommunicationProfile(k, 16).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 16).maxSubIndex = 4
            OD4CommunicationProfile(k, 16).Value4Integer = 0
            OD4CommunicationProfile(k, 16).IsDigitalInput = False
            OD4CommunicationProfile(k, 16).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 16).CustomerCanEdit = True
            OD4CommunicationProfile(k, 16).minValue = 0
            OD4CommunicationProfile(k, 16).MaxValue = &HFFFFFFFF


            OD4CommunicationProfile(k, 17).Index = &H1018
            OD4CommunicationProfile(k, 17).SubIndex = &H2
            OD4CommunicationProfile(k, 17).Name = "Product ID"
            OD4CommunicationProfile(k, 17).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 17).RO = True
            OD4CommunicationProfile(k, 17).minIndex = &H1000
            OD4CommunicationProfile(k, 17).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 17).maxSubIndex = 4
            OD4CommunicationProfile(k, 17).Value4Integer = 1
            OD4CommunicationProfile(k, 17).IsDigitalInput = False
            OD4CommunicationProfile(k, 17).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 17).CustomerCanEdit = True
            OD4CommunicationProfile(k, 17).minValue = 0
            OD4CommunicationProfile(k, 17).MaxValue = &HFFFFFFFF

            OD4CommunicationProfile(k, 18).Index = &H1018
            OD4CommunicationProfile(k, 18).SubIndex = &H3
            OD4CommunicationProfile(k, 18).Name = "Revision Number"
            OD4CommunicationProfile(k, 18).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 18).RO = True
            OD4CommunicationProfile(k, 18).minIndex = &H1000
            OD4CommunicationProfile(k, 18).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 18).maxSubIndex = 4
            OD4CommunicationProfile(k, 18).Value4Integer = 1
            OD4CommunicationProfile(k, 18).IsDigitalInput = False
            OD4CommunicationProfile(k, 18).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 18).CustomerCanEdit = True
            OD4CommunicationProfile(k, 18).minValue = 0
            OD4CommunicationProfile(k, 18).MaxValue = &HFFFFFFFF

            OD4CommunicationProfile(k, 19).Index = &H1018
            OD4CommunicationProfile(k, 19).SubIndex = &H4
            OD4CommunicationProfile(k, 19).Name = "Serial Number"
            OD4CommunicationProfile(k, 19).Type = DATATYPE.UnsignedType32
            OD4CommunicationProfile(k, 19).RO = True
            OD4CommunicationProfile(k, 19).minIndex = &H1000
            OD4CommunicationProfile(k, 19).maxIndex = &H1FFF
            OD4CommunicationProfile(k, 19).maxSubIndex = 4
            ' Serial numbers are the device index plus 100, so device 3 gets 103.
            OD4CommunicationProfile(k, 19).Value4Integer = k + 100
            OD4CommunicationProfile(k, 19).IsDigitalInput = False
            OD4CommunicationProfile(k, 19).HighSpeedTPDO = False
            OD4CommunicationProfile(k, 19).CustomerCanEdit = True
            OD4CommunicationProfile(k, 19).minValue = 0
            OD4CommunicationProfile(k, 19).MaxValue = &HFFFFFFFF

            ' n is the running position inside each group array. It is reset to 0 before each
            ' group, and each field block ends by advancing it by one.
            Dim n As Integer
            '  <index/subIndex> defaultproperty name type RO minIndex maxIndex maxSubIndex CustomerCanEdit value4Integer Deleted IsDigitalInput HighSpeedTPDO
            '■ 1400 00 0004 largest sub-index supported UN8 RO 1000 1fff 02 - X - - -
            '■ 1400 01 80000180 COB-ID used by RPDO UN32 RW 1000 1fff 02 80000180 X - - -
            '■ 1400 02 05 Transmission type UN8 RW 1000 1fff 02 05 - - - -
            '■ 1401 00 0004
            n = 0
            ' Each RPDO i takes three entries at n = 3i, 3i + 1 and 3i + 2, for sub-indices 0, 1
            ' and 2, under index &H1400 + i. All three are marked Deleted once i reaches RPDOQty,
            ' so with four RPDOs entries 0 to 11 stay active.
            For i = 0 To MAX_RPDO_Com_ID - 1
                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOCom(k, n).Deleted = True
                Else
                    OD4RPDOCom(k, n).Deleted = False
                End If


                OD4RPDOCom(k, n).Index = &H1400 + i
                OD4RPDOCom(k, n).SubIndex = &H0
                OD4RPDOCom(k, n).Name = "largest sub-index supported"
                OD4RPDOCom(k, n).Type = DATATYPE.UnsignedType8
                OD4RPDOCom(k, n).RO = True
                OD4RPDOCom(k, n).minIndex = &H1400
                OD4RPDOCom(k, n).maxIndex = &H15FF
                OD4RPDOCom(k, n).maxSubIndex = &H2
                OD4RPDOCom(k, n).Value4Integer = 2
                OD4RPDOCom(k, n).IsDigitalInput = False
                OD4RPDOCom(k, n).HighSpeedTPDO = False
                OD4RPDOCom(k, n).CustomerCanEdit = False
                OD4RPDOCom(k, n).minValue = 0
                OD4RPDOCom(k, n).MaxValue = 2

                n = n + 1
                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOCom(k, n).Deleted = True
                Else
                    OD4RPDOCom(k, n).Deleted = False
                End If

                OD4RPDOCom(k, n).Index = &H1400 + i
                OD4RPDOCom(k, n).SubIndex = &H1
                OD4RPDOCom(k, n).Name = "COB-ID used by RPDO"
                OD4RPDOCom(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOCom(k, n).RO = False
                OD4RPDOCom(k, n).minIndex = &H1400
                OD4RPDOCom(k, n).maxIndex = &H15FF
                OD4RPDOCom(k, n).maxSubIndex = 2
                ' The COB-ID is copied from ConFigDevice.RPDO(k, i) even for deleted slots, so
                ' that array needs at least MAX_RPDO_Com_ID columns for every device.
                OD4RPDOCom(k, n).Value4Integer = ConFigDevice.RPDO(k, i)
                OD4RPDOCom(k, n).IsDigitalInput = False
                OD4RPDOCom(k, n).HighSpeedTPDO = False
                OD4RPDOCom(k, n).CustomerCanEdit = False
                OD4RPDOCom(k, n).minValue = 0
                OD4RPDOCom(k, n).MaxValue = 2

                n = n + 1
                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOCom(k, n).Deleted = True
                Else
                    OD4RPDOCom(k, n).Deleted = False
                End If
                OD4RPDOCom(k, n).Index = &H1400 + i
                OD4RPDOCom(k, n).SubIndex = &H2
                OD4RPDOCom(k, n).Name = "Transmission type"
                OD4RPDOCom(k, n).Type = DATATYPE.UnsignedType8
                OD4RPDOCom(k, n).RO = False
                OD4RPDOCom(k, n).minIndex = &H1400
                OD4RPDOCom(k, n).maxIndex = &H15FF
                OD4RPDOCom(k, n).maxSubIndex = 2
                ' A transmission type of &HFF is above 240, so under the rule below every default
                ' RPDO ends up not synchronous.
                OD4RPDOCom(k, n).Value4Integer = &HFF
                OD4RPDOCom(k, n).IsDigitalInput = False
                OD4RPDOCom(k, n).HighSpeedTPDO = False
                OD4RPDOCom(k, n).CustomerCanEdit = True
                OD4RPDOCom(k, n).minValue = 0
                OD4RPDOCom(k, n).MaxValue = 255

                n = n + 1
            Next

            'RPDO Sync Enable
            If ConFigDevice.RPDOQty(k) > 0 Then

                ' This is the same 240 threshold the Load handler applies after reading a file;
                ' with the defaults, every RPDO gets False and a count of 0.
                For j = 0 To ConFigDevice.RPDOQty(k) - 1
                    If OD4RPDOCom(k, 3 * j + 2).Value4Integer <= 240 Then
                        RPDO_Sync(k, j) = True
                        RPDO_SyncQty(k, j) = OD4RPDOCom(k, 3 * j + 2).Value4Integer
                    Else
                        RPDO_Sync(k, j) = False
                        RPDO_SyncQty(k, j) = 0
                    End If

                Next
            End If

            '■ 1600 00 0002 Number of Mapped Objects UN8 RW 2000 5fff 0a 02 - - - -
            '■ 1600 01 20000110 1st application Object UN32 RW 2000 5fff 0a 20000110 - - - -
            '■ 1600 02 20000210 2nd application Object UN32 RW 2000 5fff 0a 20000210 - - - -
            '■ 1600 03 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 04 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 05 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 06 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 07 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 08 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 09 - - - UN32 RW 2000 5fff 0a - - - -
            '■ 1600 0A - - - UN32 RW 2000 5fff 0a - - - -

            n = 0
            ' Each RPDO i takes 11 mapping entries at n = 11i + sub-index, under index &H1600 + i;
            ' RPDO 1's sub-index 2 sits at n = 13. Sub-indices 0 to 2 follow RPDOQty for Deleted,
            ' and sub-indices 3 to 10 are always Deleted. That leaves two mapped objects, matching
            ' the count of 2 in sub-index 0.
            For i = 0 To MAX_RPDO_MAP_ID - 1
                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOMapping(k, n).Deleted = True
                Else
                    OD4RPDOMapping(k, n).Deleted = False
                End If
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H0
                OD4RPDOMapping(k, n).Name = "Number of Mapped Objects"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType8
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = 2
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = 0
                OD4RPDOMapping(k, n).MaxValue = &HA
                n = n + 1

                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOMapping(k, n).Deleted = True
                Else
                    OD4RPDOMapping(k, n).Deleted = False
                End If
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H1
                OD4RPDOMapping(k, n).Name = "1st application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010110
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                ' Every mapped-object entry is limited to the range &H20000001 to &H5FFFFF40,
                ' while the count entry is limited to 0 to &HA.
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                If ConFigDevice.RPDOQty(k) <= i Then
                    OD4RPDOMapping(k, n).Deleted = True
                Else
                    OD4RPDOMapping(k, n).Deleted = False
                End If
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H2
                OD4RPDOMapping(k, n).Name = "2nd application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                ' This and the following seven sub-indices are Deleted unconditionally, whatever
                ' RPDOQty is.
                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H3
                OD4RPDOMapping(k, n).Name = "3rd application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H4
                OD4RPDOMapping(k, n).Name = "4th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H5
                OD4RPDOMapping(k, n).Name = "5th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H6
                OD4RPDOMapping(k, n).Name = "6th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H7
                OD4RPDOMapping(k, n).Name = "7th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H8
                OD4RPDOMapping(k, n).Name = "8th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &H9
                OD4RPDOMapping(k, n).Name = "9th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
                OD4RPDOMapping(k, n).Deleted = True
                OD4RPDOMapping(k, n).Index = &H1600 + i 'small index
                OD4RPDOMapping(k, n).SubIndex = &HA
                OD4RPDOMapping(k, n).Name = "10th application Object"
                OD4RPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4RPDOMapping(k, n).RO = False
                OD4RPDOMapping(k, n).minIndex = &H1600
                OD4RPDOMapping(k, n).maxIndex = &H17FF
                OD4RPDOMapping(k, n).maxSubIndex = &HA
                OD4RPDOMapping(k, n).Value4Integer = &H30010210
                OD4RPDOMapping(k, n).IsDigitalInput = False
                OD4RPDOMapping(k, n).HighSpeedTPDO = False
                OD4RPDOMapping(k, n).CustomerCanEdit = True
                OD4RPDOMapping(k, n).minValue = &H20000001
                OD4RPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
            Next

            ' The TPDO communication group uses the same three-entries-per-PDO layout as the RPDO
            ' group, under index &H1800 + i, with Deleted set once i reaches TPDOQty.
            n = 0

            '■ 1800 00 0004 largest sub-index supported UN8 RO 1800 1bff 02 - X - - -
            '■ 1800 01 80000280 COB-ID used by TPDO UN32 RW 1800 1bff 02 80000280 - - - -
            '■ 1800 02 00 Transmission type UN8 RW 1800 1bff 02 00 - - - -
            For i = 0 To MAX_TPDO_Com_ID - 1
                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOCom(k, n).Deleted = True
                Else
                    OD4TPDOCom(k, n).Deleted = False
                End If

                OD4TPDOCom(k, n).Index = &H1800 + i 'small index
                OD4TPDOCom(k, n).SubIndex = &H0
                OD4TPDOCom(k, n).Name = "largest sub-index supported"
                OD4TPDOCom(k, n).Type = DATATYPE.UnsignedType8
                OD4TPDOCom(k, n).RO = True
                OD4TPDOCom(k, n).minIndex = &H1800
                OD4TPDOCom(k, n).maxIndex = &H19FF
                OD4TPDOCom(k, n).maxSubIndex = &H2
                OD4TPDOCom(k, n).Value4Integer = 2
                OD4TPDOCom(k, n).IsDigitalInput = False
                OD4TPDOCom(k, n).HighSpeedTPDO = False
                OD4TPDOCom(k, n).CustomerCanEdit = False
                OD4TPDOCom(k, n).minValue = 0
                OD4TPDOCom(k, n).MaxValue = 2
                n = n + 1

                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOCom(k, n).Deleted = True
                Else
                    OD4TPDOCom(k, n).Deleted = False
                End If

                OD4TPDOCom(k, n).Index = &H1800 + i 'small index
                OD4TPDOCom(k, n).SubIndex = &H1
                OD4TPDOCom(k, n).Name = "COB-ID used by TPDO"
                OD4TPDOCom(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOCom(k, n).RO = False
                OD4TPDOCom(k, n).minIndex = &H1800
                OD4TPDOCom(k, n).maxIndex = &H19FF
                OD4TPDOCom(k, n).maxSubIndex = 2
                ' The COB-ID comes from ConFigDevice.TPDO(k, i). SetPDOEnabledByTransmitType later
                ' reads it at position 3j + 1.
                OD4TPDOCom(k, n).Value4Integer = ConFigDevice.TPDO(k, i)
                OD4TPDOCom(k, n).IsDigitalInput = False
                OD4TPDOCom(k, n).HighSpeedTPDO = False
                OD4TPDOCom(k, n).CustomerCanEdit = False
                OD4TPDOCom(k, n).minValue = 0
                OD4TPDOCom(k, n).MaxValue = 2

                n = n + 1
                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOCom(k, n).Deleted = True
                Else
                    OD4TPDOCom(k, n).Deleted = False
                End If


                OD4TPDOCom(k, n).Index = &H1800 + i 'small index
                OD4TPDOCom(k, n).SubIndex = &H2
                OD4TPDOCom(k, n).Name = "Transmission type"
                OD4TPDOCom(k, n).Type = DATATYPE.UnsignedType8
                OD4TPDOCom(k, n).RO = False
                OD4TPDOCom(k, n).minIndex = &H1800
                OD4TPDOCom(k, n).maxIndex = &H19FF
                OD4TPDOCom(k, n).maxSubIndex = 2
                OD4TPDOCom(k, n).Value4Integer = &HFF 'PDO_Async_ManufactureSpecial
                OD4TPDOCom(k, n).IsDigitalInput = False
                OD4TPDOCom(k, n).HighSpeedTPDO = False
                OD4TPDOCom(k, n).CustomerCanEdit = True
                OD4TPDOCom(k, n).minValue = 0
                OD4TPDOCom(k, n).MaxValue = 255
                n = n + 1
            Next
            ' This runs inside the device loop, yet always reads device 0's first TPDO. Its
            ' default type &HFF is not below 253, so TPDO_Sync ends False.
            TPDO_Sync = IIf(OD4TPDOCom(0, 2).Value4Integer < 253, True, False)

            '■ 1A00 00 0004 Number of Mapped Objects UN8 RW 0000 1fff 0a 02 - - - -
            '■ 1A00 01 60000220 1st application Object UN32 RW 0000 1fff 0a 60000110 - - - -
            '■ 1A00 02 60010220 2nd application Object UN32 RW 0000 1fff 0a 60010120 - - - -
            '■ 1A00 03 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 04 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 05 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 06 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 07 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 08 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 09 - - - UN32 RW 0000 1fff 0a - - - -
            '■ 1A00 0A - - - UN32 RW 0000 1fff 0a - - - -
            n = 0
            ' Each TPDO i takes 11 mapping entries at n = 11i + sub-index, under index &H1A00 + i.
            ' Sub-indices 0 to 2 follow TPDOQty for Deleted, and sub-indices 3 to 10 are always
            ' Deleted.
            For i = 0 To MAX_TPDO_MAP_ID - 1
                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOMapping(k, n).Deleted = True
                Else
                    OD4TPDOMapping(k, n).Deleted = False
                End If

                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H0
                OD4TPDOMapping(k, n).Name = "Number of Mapped Objects"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType8
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = 2
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = 0
                OD4TPDOMapping(k, n).MaxValue = &HA
                n = n + 1
                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOMapping(k, n).Deleted = True
                Else
                    OD4TPDOMapping(k, n).Deleted = False
                End If

                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H1
                OD4TPDOMapping(k, n).Name = "1st application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010110
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4TPDOMapping(k, n).Deleted = True
                Else
                    OD4TPDOMapping(k, n).Deleted = False
                End If
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H2
                OD4TPDOMapping(k, n).Name = "2nd application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                ' This and the remaining sub-indices up to &HA are Deleted regardless of TPDOQty,
                ' the same as in the RPDO mapping group.
                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H3
                OD4TPDOMapping(k, n).Name = "3rd application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H4
                OD4TPDOMapping(k, n).Name = "4th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H5
                OD4TPDOMapping(k, n).Name = "5th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1


                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H6
                OD4TPDOMapping(k, n).Name = "6th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H7
                OD4TPDOMapping(k, n).Name = "7th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1

                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H8
                OD4TPDOMapping(k, n).Name = "8th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &H9
                OD4TPDOMapping(k, n).Name = "9th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
                OD4TPDOMapping(k, n).Deleted = True
                OD4TPDOMapping(k, n).Index = &H1A00 + i 'small index
                OD4TPDOMapping(k, n).SubIndex = &HA
                OD4TPDOMapping(k, n).Name = "10th application Object"
                OD4TPDOMapping(k, n).Type = DATATYPE.UnsignedType32
                OD4TPDOMapping(k, n).RO = False
                OD4TPDOMapping(k, n).minIndex = &H1A00
                OD4TPDOMapping(k, n).maxIndex = &H1BFF
                OD4TPDOMapping(k, n).maxSubIndex = &HA
                OD4TPDOMapping(k, n).Value4Integer = &H30010210
                OD4TPDOMapping(k, n).IsDigitalInput = False
                OD4TPDOMapping(k, n).HighSpeedTPDO = False
                OD4TPDOMapping(k, n).CustomerCanEdit = True
                OD4TPDOMapping(k, n).minValue = &H20000001
                OD4TPDOMapping(k, n).MaxValue = &H5FFFFF40
                n = n + 1
            Next

            'Mfg Debug ID
            n = 0
            ' Manufacturer layout: position 0 is a count and 1 to 32 are debug values at &H2000.
            ' Position 33 is a count and 34 to 65 are single values at &H2001. Position 66 is a
            ' count and 67 to 82 are cycle periods at &H2002. Then come the digital header at
            ' &H3000 and its MAX_DIGITAL_INPUT items, then the analog header at &H3001 and its
            ' MAX_ANALOG_INPUT items.
            OD4Mfg(k, n).Deleted = False
            OD4Mfg(k, n).Index = &H2000
            OD4Mfg(k, n).SubIndex = &H0
            OD4Mfg(k, n).Name = "Number of Debug"
            OD4Mfg(k, n).Type = DATATYPE.UnsignedType8
            OD4Mfg(k, n).RO = True
            OD4Mfg(k, n).minIndex = &H2000
            OD4Mfg(k, n).maxIndex = &H5FFF
            OD4Mfg(k, n).maxSubIndex = &H20
            OD4Mfg(k, n).Value4Integer = 32
            OD4Mfg(k, n).IsDigitalInput = False
            OD4Mfg(k, n).HighSpeedTPDO = False
            OD4Mfg(k, n).CustomerCanEdit = False
            OD4Mfg(k, n).minValue = 0
            OD4Mfg(k, n).MaxValue = 32
            n = n + 1
            For i = 0 To 31
                OD4Mfg(k, n).Deleted = False
                OD4Mfg(k, n).Index = &H2000
                OD4Mfg(k, n).SubIndex = i + 1
                OD4Mfg(k, n).Name = "Debug" & i
                OD4Mfg(k, n).Type = DATATYPE.UnsignedType16
                OD4Mfg(k, n).RO = False
                OD4Mfg(k, n).minIndex = &H2000
                OD4Mfg(k, n).maxIndex = &H5FFF
                OD4Mfg(k, n).maxSubIndex = &H20
                OD4Mfg(k, n).Value4Integer = 0
                OD4Mfg(k, n).IsDigitalInput = False
                OD4Mfg(k, n).HighSpeedTPDO = False
                OD4Mfg(k, n).CustomerCanEdit = False
                OD4Mfg(k, n).minValue = 0
                OD4Mfg(k, n).MaxValue = 2 ^ 16 - 1
                n = n + 1
            Next

            OD4Mfg(k, n).Deleted = False
            ' 8192 + 1 is &H2001, the index shared by this count and the 32 single-precision debug
            ' entries that follow.
            OD4Mfg(k, n).Index = 8192 + 1 'small index
            OD4Mfg(k, n).SubIndex = 0
            OD4Mfg(k, n).Name = "Number of DebugSng"
            OD4Mfg(k, n).Type = DATATYPE.UnsignedType8
            OD4Mfg(k, n).RO = True
            OD4Mfg(k, n).minIndex = &H2000
            OD4Mfg(k, n).maxIndex = &H6000 - 1
            OD4Mfg(k, n).maxSubIndex = &H20
            OD4Mfg(k, n).Value4Integer = 32
            OD4Mfg(k, n).IsDigitalInput = False
            OD4Mfg(k, n).HighSpeedTPDO = False
            OD4Mfg(k, n).CustomerCanEdit = False
            OD4Mfg(k, n).minValue = 0
            OD4Mfg(k, n).MaxValue = 32
            n = n + 1
            For i = 0 To 31
                OD4Mfg(k, n).Deleted = False
                OD4Mfg(k, n).Index = 8192 + 1 'small index
                OD4Mfg(k, n).SubIndex = i + 1
                OD4Mfg(k, n).Name = "DebugSng" & i
                ' These entries are typed Float32 but start with an integer value of 0 and the
                ' same 0 to 65535 limits as the integer debug entries.
                OD4Mfg(k, n).Type = DATATYPE.Float32
                OD4Mfg(k, n).RO = False
                OD4Mfg(k, n).minIndex = &H2000
                OD4Mfg(k, n).maxIndex = &H6000 - 1
                OD4Mfg(k, n).maxSubIndex = &H20
                OD4Mfg(k, n).Value4Integer = 0
                OD4Mfg(k, n).IsDigitalInput = False
                OD4Mfg(k, n).HighSpeedTPDO = False
                OD4Mfg(k, n).CustomerCanEdit = False
                OD4Mfg(k, n).minValue = 0
                OD4Mfg(k, n).MaxValue = 2 ^ 16 - 1
                n = n + 1
            Next

            OD4Mfg(k, n).Deleted = False
            OD4Mfg(k, n).Index = 8192 + 2 'small index
            OD4Mfg(k, n).SubIndex = 0
            OD4Mfg(k, n).Name = "Number of TPDO"
            OD4Mfg(k, n).Type = DATATYPE.UnsignedType8
            OD4Mfg(k, n).RO = True
            OD4Mfg(k, n).minIndex = &H2000
            OD4Mfg(k, n).maxIndex = &H6000 - 1
            OD4Mfg(k, n).maxSubIndex = 16
            ' The TPDO count entry mirrors ConFigDevice.TPDOQty and is limited to 16, the number
            ' of period entries written below.
            OD4Mfg(k, n).Value4Integer = ConFigDevice.TPDOQty(k)
            OD4Mfg(k, n).IsDigitalInput = False
            OD4Mfg(k, n).HighSpeedTPDO = False
            OD4Mfg(k, n).CustomerCanEdit = False
            OD4Mfg(k, n).minValue = 0
            OD4Mfg(k, n).MaxValue = 16
            n = n + 1

            ' Sixteen period entries are always written at &H2002, each with a value of 500, and
            ' those with i at or above TPDOQty are Deleted. VB's & binds more loosely than +, so
            ' the name for i = 0 is "TPDO1 Cycle Period".
            For i = 0 To 15
                If ConFigDevice.TPDOQty(k) <= i Then
                    OD4Mfg(k, n).Deleted = True
                Else
                    OD4Mfg(k, n).Deleted = False
                End If

                OD4Mfg(k, n).Index = 8192 + 2 'small index
                OD4Mfg(k, n).SubIndex = i + 1
                OD4Mfg(k, n).Name = "TPDO" & i + 1 & " Cycle Period"
                OD4Mfg(k, n).Type = DATATYPE.UnsignedType16
                OD4Mfg(k, n).RO = False
                OD4Mfg(k, n).minIndex = &H2000
                OD4Mfg(k, n).maxIndex = &H6000 - 1
                OD4Mfg(k, n).maxSubIndex = ConFigDevice.TPDOQty(k)
                OD4Mfg(k, n).Value4Integer = 500
                OD4Mfg(k, n).IsDigitalInput = False
                OD4Mfg(k, n).HighSpeedTPDO = False
                OD4Mfg(k, n).CustomerCanEdit = True
                OD4Mfg(k, n).minValue = 0
                OD4Mfg(k, n).MaxValue = 2 ^ 16 - 1
                n = n + 1
            Next

            ' The digital header is Deleted when there are no digital inputs. Its value, largest
            ' sub-index and maximum all equal DinQty, and its minimum is 1.
            If ConFigDevice.DinQty = 0 Then
                OD4Mfg(k, n).Deleted = True
            Else
                OD4Mfg(k, n).Deleted = False
            End If


            OD4Mfg(k, n).Index = &H3000
            OD4Mfg(k, n).SubIndex = &H0
            OD4Mfg(k, n).Name = "largest sub-index for Din"
            OD4Mfg(k, n).Type = DATATYPE.UnsignedType8
            OD4Mfg(k, n).RO = True
            OD4Mfg(k, n).minIndex = &H2000
            OD4Mfg(k, n).maxIndex = &H6000 - 1
            OD4Mfg(k, n).maxSubIndex = ConFigDevice.DinQty
            OD4Mfg(k, n).Value4Integer = ConFigDevice.DinQty
            OD4Mfg(k, n).IsDigitalInput = False
            OD4Mfg(k, n).HighSpeedTPDO = False
            OD4Mfg(k, n).CustomerCanEdit = True
            OD4Mfg(k, n).minValue = 1
            OD4Mfg(k, n).MaxValue = ConFigDevice.DinQty
            n = n + 1


            For i = 0 To MAX_DIGITAL_INPUT - 1

                ' Items from position DinQty onward are Deleted. Each item's value starts as its
                ' position and is clamped to DinQty - 1: with DinQty 10, item 12 gets 9. With
                ' DinQty 0 the clamp is skipped and MaxValue becomes -1.
                If i > ConFigDevice.DinQty - 1 Then
                    OD4Mfg(k, n).Deleted = True
                Else
                    OD4Mfg(k, n).Deleted = False
                End If


                OD4Mfg(k, n).Index = &H3000 'small index
                OD4Mfg(k, n).SubIndex = i + 1
                OD4Mfg(k, n).Name = "Digital item" & i + 1
                OD4Mfg(k, n).Type = DATATYPE.BooleanType
                OD4Mfg(k, n).RO = True
                OD4Mfg(k, n).minIndex = &H2000
                OD4Mfg(k, n).maxIndex = &H6000 - 1
                OD4Mfg(k, n).maxSubIndex = ConFigDevice.DinQty
                OD4Mfg(k, n).Value4Integer = i
                If OD4Mfg(k, n).Value4Integer >= ConFigDevice.DinQty And ConFigDevice.DinQty > 0 Then
                    OD4Mfg(k, n).Value4Integer = ConFigDevice.DinQty - 1
                End If
                OD4Mfg(k, n).IsDigitalInput = True
                OD4Mfg(k, n).HighSpeedTPDO = False
                OD4Mfg(k, n).CustomerCanEdit = True
                OD4Mfg(k, n).minValue = 0
                OD4Mfg(k, n).MaxValue = ConFigDevice.DinQty - 1
                n = n + 1


            Next
            ' The analog header follows the same rule as the digital one: Deleted at zero inputs,
            ' with value, largest sub-index and maximum all equal to AnalogInputQty.
            If ConFigDevice.AnalogInputQty = 0 Then
                OD4Mfg(k, n).Deleted = True
            Else
                OD4Mfg(k, n).Deleted = False
            End If

            OD4Mfg(k, n).Index = &H3001
            OD4Mfg(k, n).SubIndex = &H0
            OD4Mfg(k, n).Name = "largest sub-index for Analog"
            OD4Mfg(k, n).Type = DATATYPE.UnsignedType8
            OD4Mfg(k, n).RO = True
            OD4Mfg(k, n).minIndex = &H2000
            OD4Mfg(k, n).maxIndex = &H6000 - 1
            OD4Mfg(k, n).maxSubIndex = ConFigDevice.AnalogInputQty
            OD4Mfg(k, n).Value4Integer = ConFigDevice.AnalogInputQty
            OD4Mfg(k, n).IsDigitalInput = False
            OD4Mfg(k, n).HighSpeedTPDO = False
            OD4Mfg(k, n).CustomerCanEdit = True
            OD4Mfg(k, n).minValue = 1
            OD4Mfg(k, n).MaxValue = ConFigDevice.AnalogInputQty
            n = n + 1

            For i = 0 To MAX_ANALOG_INPUT - 1
                If i > ConFigDevice.AnalogInputQty - 1 Then
                    OD4Mfg(k, n).Deleted = True
                Else
                    OD4Mfg(k, n).Deleted = False
                End If


                OD4Mfg(k, n).Index = &H3001 'small index
                OD4Mfg(k, n).SubIndex = i + 1
                OD4Mfg(k, n).Name = "Analog item" & i + 1
                ' The item type is Float32 minus AnalogInputType(i), so type 0 keeps Float32 and
                ' type n selects the enum member n below it. This reads all MAX_ANALOG_INPUT
                ' entries of AnalogInputType.
                OD4Mfg(k, n).Type = DATATYPE.Float32 - ConFigDevice.AnalogInputType(i)
                OD4Mfg(k, n).RO = True
                OD4Mfg(k, n).minIndex = &H2000
                OD4Mfg(k, n).maxIndex = &H6000 - 1
                OD4Mfg(k, n).maxSubIndex = ConFigDevice.AnalogInputQty
                OD4Mfg(k, n).Value4Integer = i
                ' This uses the same clamp as the digital items: with 32 analog inputs, item 40
                ' gets 31. Only analog items are marked HighSpeedTPDO.
                If OD4Mfg(k, n).Value4Integer >= ConFigDevice.AnalogInputQty And ConFigDevice.AnalogInputQty > 0 Then
                    OD4Mfg(k, n).Value4Integer = ConFigDevice.AnalogInputQty - 1
                End If
                OD4Mfg(k, n).IsDigitalInput = False
                OD4Mfg(k, n).HighSpeedTPDO = True
                OD4Mfg(k, n).CustomerCanEdit = True
                OD4Mfg(k, n).minValue = 0
                OD4Mfg(k, n).MaxValue = ConFigDevice.AnalogInputQty - 1
                n = n + 1
            Next

        Next
    End Sub

    ''' <summary>Which TPDOs and RPDOs their COB-ID entries of the dictionary enable.</summary>
    Friend Sub SetPDOEnabledByTransmitType()
        ' Only the first DeviceQty devices are scanned, and only the first TPDOQty and RPDOQty
        ' PDOs of each.
        For i = 0 To ConFigDevice.DeviceQty - 1
            ' Position 3j + 1 is TPDO j's COB-ID entry in the three-per-PDO layout, so TPDO 2 uses
            ' position 7. The TPDO is enabled when masking with &HFFFFFFFF80000000 leaves zero,
            ' meaning bit 31 and every higher bit are clear; a COB-ID of &H181 counts as enabled.
            ' The current and previous flag arrays get the same value.
            For j = 0 To ConFigDevice.TPDOQty(i) - 1
                ' TPDO Enable by Transmit Type
                If (OD4TPDOCom(i, j * 3 + 1).Value4Integer And &HFFFFFFFF80000000UL) = &H0 Then
                    TPDO_Enabled_By_TransmitType(i, j) = True
                    TPDO_Enabled_By_TransmitType_old(i, j) = True
                Else
                    TPDO_Enabled_By_TransmitType(i, j) = False
                    TPDO_Enabled_By_TransmitType_old(i, j) = False
                End If

            Next

            ' RPDOs use the same position and bit-31 rule. Unlike the TPDOs, they have no previous
            ' copy to update.
            For j = 0 To ConFigDevice.RPDOQty(i) - 1
                ' RPDO Enable by Transmit Type
                If (OD4RPDOCom(i, j * 3 + 1).Value4Integer And &HFFFFFFFF80000000UL) = &H0 Then
                    RPDO_Enabled_By_TransmitType(i, j) = True
                Else
                    RPDO_Enabled_By_TransmitType(i, j) = False
                End If
            Next
        Next
    End Sub

End Class
