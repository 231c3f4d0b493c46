''' <summary>
''' Holds one simulator configuration as a serializable record of scalars and fixed-bound arrays for
''' the COM port, CAN bus settings, analog, digital, fault and warning inputs, filters, watchdogs,
''' and J1939 and CANopen parameters. The VBFixedArray attributes record each array's bounds for
''' Visual Basic file I/O, but they do not allocate anything. Every array stays Nothing until other
''' code sizes it. Each count field, such as AnalogInputQty or FilterQty, is a Byte stored beside
''' arrays whose capacity comes only from the attribute bound.
''' </summary>
<Serializable()>
Public Structure ConFigDeviceStru
    Public DeviceComPort As String
    Public DeviceQty As Byte
    Public CANBUS_BaudRate As Integer
    Public CANterminatorEnable As Boolean
    Public Protocol As Byte
    Public AnalogInputQty As Byte
    ''' <summary>
    ''' VBFixedArray(31) is an upper bound, so each analog input array holds 32 elements, indices 0
    ''' to 31, while AnalogInputQty as a Byte could exceed that.
    ''' </summary>
    <VBFixedArray(31)> Public AnalogInputName() As String
    <VBFixedArray(31)> Public AnalogInputUnit() As String
    <VBFixedArray(31)> Public AnalogInputType() As Byte
    <VBFixedArray(31)> Public AnalogInputEndian() As Byte
    <VBFixedArray(31)> Public AnalogInputScale() As Single
    ''' <summary>
    ''' The offset is an unsigned 32-bit integer, whereas scale, min and max are Single.
    ''' </summary>
    <VBFixedArray(31)> Public AnalogInputOffset() As UInt32
    <VBFixedArray(31)> Public AnalogInputMin() As Single
    <VBFixedArray(31)> Public AnalogInputMax() As Single
    Public DinQty As Byte
    ''' <summary>
    ''' Ten digital input names, indices 0 to 9.
    ''' </summary>
    <VBFixedArray(9)> Public DinName() As String
    Public FaultQty As Byte
    <VBFixedArray(31)> Public FaultName() As String
    <VBFixedArray(31)> Public FaultDTC() As UInt32
    Public WarningQty As Byte
    <VBFixedArray(31)> Public WarningName() As String
    <VBFixedArray(31)> Public WarningDTC() As UInt32

    Public Use11BitsCANID As Boolean
    Public RxWatchdogSyncEnable As Boolean
    Public TxWatchdogSyncEnable As Boolean
    Public FilterQty As Byte
    ''' <summary>
    ''' Sixteen filter entries, indices 0 to 15, sit beside only three masks, indices 0 to 2.
    ''' </summary>
    <VBFixedArray(15)> Public Filter() As UInt32
    <VBFixedArray(2)> Public Mask() As UInt32
    Public FilterUseMask As UInt32
    <VBFixedArray(3)> Public RxCANIDQty() As Byte
    ''' <summary>
    ''' Bounds (3, 29) give 4 rows by 30 columns, and the row index matches the four entries of
    ''' RxCANIDQty.
    ''' </summary>
    <VBFixedArray(3, 29)> Public RxCANID(,) As UInt32
    <VBFixedArray(3, 29)> Public Rx_Data1_UsedAs_MessageID(,) As Boolean
    <VBFixedArray(3)> Public RxWatchdogEnable() As Boolean
    <VBFixedArray(3)> Public RxWatchdogAsSync() As Boolean
    <VBFixedArray(3)> Public RxWatchdogCANID() As UInt32
    <VBFixedArray(3)> Public RxWatchdogDLC() As Byte
    <VBFixedArray(3)> Public RxWatchdogMode() As Byte
    <VBFixedArray(3)> Public RxWatchdogValueLen() As Byte
    <VBFixedArray(3)> Public RxWatchdogValueStartPos() As Byte
    <VBFixedArray(3)> Public RxWatchdogPeriods() As UInt16
    <VBFixedArray(3)> Public TxWatchdogEnable() As Boolean
    <VBFixedArray(3)> Public TxWatchdogAsSync() As Boolean
    <VBFixedArray(3)> Public TxWatchdogCANID() As UInt32
    <VBFixedArray(3)> Public TxWatchdogDLC() As Byte
    <VBFixedArray(3)> Public TxWatchdogMode() As Byte
    <VBFixedArray(3)> Public TxWatchdogValueLen() As Byte
    <VBFixedArray(3)> Public TxWatchdogValueStartPos() As Byte
    <VBFixedArray(3)> Public TxWatchdogPeriods() As UInt16
    <VBFixedArray(3)> Public J1939Addr() As Byte
    <VBFixedArray(3)> Public VINStr() As String
    <VBFixedArray(3)> Public DTCFormat() As Byte
    ''' <summary>
    ''' Eight bytes per row for each of the four rows, addressed as (row, 0 to 7).
    ''' </summary>
    <VBFixedArray(3, 7)> Public DeviceName(,) As Byte
    <VBFixedArray(3, 9)> Public CombinedDIN2Byte(,) As UInt16
    <VBFixedArray(3)> Public PGNQty() As Byte
    ''' <summary>
    ''' The PGN tables are 4 by 32, and each of a PGN's eight data bytes lives in its own SByte
    ''' array, PGNData1 to PGNData8, so every stored byte ranges from -128 to 127.
    ''' </summary>
    <VBFixedArray(3, 31)> Public PGN(,) As UInt32
    <VBFixedArray(3, 31)> Public PGNPrio(,) As Byte
    <VBFixedArray(3, 31)> Public PGNDLC(,) As Byte
    <VBFixedArray(3, 31)> Public PGNData1(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData2(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData3(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData4(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData5(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData6(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData7(,) As SByte
    <VBFixedArray(3, 31)> Public PGNData8(,) As SByte
    <VBFixedArray(3, 31)> Public PGNRate(,) As UInt16
    <VBFixedArray(3, 9)> Public RxCANID4J1939(,) As UInt32
    <VBFixedArray(3)> Public NodeID() As Byte
    <VBFixedArray(3)> Public RPDOQty() As Byte
    <VBFixedArray(3, 15)> Public RPDO(,) As UInt16
    <VBFixedArray(3)> Public TPDOQty() As Byte
    <VBFixedArray(3, 15)> Public TPDO(,) As UInt16
    <VBFixedArray(3, 15)> Public TPDOWithHW(,) As Boolean
    ''' <summary>
    ''' 4 rows by 20 columns, indices (0 to 3, 0 to 19).
    ''' </summary>
    <VBFixedArray(3, 19)> Public RxCANID4CANOpen(,) As UInt32
    ''' <summary>
    ''' These registers have 32 bytes each, the same count as FaultName and WarningName.
    ''' </summary>
    <VBFixedArray(31)> Public FaultRegister() As Byte
    <VBFixedArray(31)> Public WarningRegister() As Byte
End Structure
