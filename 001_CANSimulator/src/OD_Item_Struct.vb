''' <summary>
''' Describes one serializable entry addressed by Index and SubIndex, with a name, type code, access
''' flags, a value kept in UInt32, Single and String forms, Int64 limits, and a Deleted flag.
''' </summary>
<Serializable()> _
Public Structure OD_Item_Struct
    Public Deleted As Boolean

    Public Index As UInt16
    Public SubIndex As Byte
    Public Name As String
    Public Type As Byte
    Public RO As Boolean
    Public CustomerCanEdit As Boolean

    Public HighSpeedTPDO As Boolean

    Public Value4Integer As UInt32
    Public Value4Single As Single
    Public Value4String As String

    Public minValue As Int64
    Public MaxValue As Int64

    Public minIndex As UInt16
    Public maxIndex As UInt16
    Public maxSubIndex As Byte

    Public IsDigitalInput As Boolean
End Structure
