''' <summary>
''' Sizes, codes and enumerations that the program's files use unqualified. Each value is read
''' off its uses: the VBFixedArray bounds of ConFigDeviceStru, the loops and the combo lists.
''' </summary>
Public Module Definitions
    Public Const MAX_DEVICE_QTY As Integer = 4
    Public Const MAX_DEVICE_Rx_CANID_QTY As Integer = 30
    Public Const MAX_DEVICE_RxCANID4J1939_QTY As Integer = 10
    Public Const MAX_DEVICE_RxCANID4CANOpen_QTY As Integer = 20
    Public Const MAX_RxCANID4CANOpen_QTY As Integer = 4
    Public Const MAX_DEVICE_PGN_QTY As Integer = 32
    Public Const MAX_DEVICE_PDO_QTY As Integer = 16
    Public Const MAX_DEVICE_NAME_BYTES As Integer = 8
    Public Const MAX_DEVICE_COMBINED_DIN_QTY As Integer = 10
    Public Const MAX_ANALOG_INPUT As Integer = 32
    Public Const MAX_DIGITAL_INPUT As Integer = 10
    Public Const MAX_RX_FILTER As Integer = 16
    Public Const MAX_RX_MASK As Integer = 3
    Public Const MAX_MESSAGES_SIMULTANEOUSLY_UNLOCKED As Integer = 30
    Public Const MAX_Communication_OD_ID As Integer = 20
    Public Const MAX_RPDO_Com_ID As Integer = 16
    Public Const MAX_RPDO_MAP_ID As Integer = 16
    Public Const MAX_TPDO_Com_ID As Integer = 16
    Public Const MAX_TPDO_MAP_ID As Integer = 16
    Public Const MAX_Manufacturer_OD_ID As Integer = 127
    Public Const NumOf_PGN_BYNetwork As Integer = 32
    Public Const NumOfUsedCDIMax As Integer = 10
    Public Const LITTLE_ENDIAN As Integer = 0

    ' Analog input kinds, in the order of the type combo: float, Int32, Int16, Int8, UInt32, UInt16, UInt8.
    Public Const AIN_FULLFLOAT As Integer = 0
    Public Const AIN_FLOAT4 As Integer = 1
    Public Const AIN_FLOAT2 As Integer = 2
    Public Const AIN_FLOAT1 As Integer = 3
    Public Const AIN_FLOAT4O As Integer = 4
    Public Const AIN_FLOAT2O As Integer = 5
    Public Const AIN_FLOAT1O As Integer = 6
End Module

' Protocol codes as cmbProtocol lists them: 0 CAN Bus, 1 J1939, 2 CANOpen.
Public Enum ProtocolType
    NoProtocol
    J1939
    CANOpen
End Enum

Public Enum ProtocolEnum
    CAN
    J1939
    CAN_OPEN
End Enum

Public Enum CommunicationProtocolType
    CANOpen = 2
End Enum

Public Class Device
    Public Enum EnumProtocolObj
        NoProtocol
        J1939
        CANOpen
    End Enum
End Class

Partial Public Structure ConFigDeviceStru
    Public Enum ProtocolClass
        CAN
        J1939
    End Enum
End Structure

Public Enum AnalogVarType
    Float32
    Int32
    Int16
    Int8
    U32
    U16
    U8
End Enum

Public Enum LittleEndianBigEndian
    Byte0_1_2_3 = 0
End Enum

' CANopen object dictionary data type codes.
Public Enum DATATYPE
    BooleanType = 0
    UnsignedType8 = 1
    UnsignedType16 = 2
    UnsignedType32 = 3
    Float32 = 7
    Vstring8Double = 8
End Enum

Public Enum OD_Type_Struct
    UNSIGN8 = 1
    UNSIGN16 = 2
    INTEGER8 = 4
    INTEGER16 = 5
    REAL32 = 7
    STRING7 = 8
    DOMAIN
End Enum
