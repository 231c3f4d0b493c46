' Turns a serial port into a Modbus RTU link to a microcontroller that is addressed by a one-byte
' ID. It offers polled state machines for writing registers (function 16 and user-defined codes)
' and for reading registers (user-defined codes). Each one is called again and again until it
' returns something other than CONTINUE_EXE, and blocking _Sync wrappers loop over them. Requests
' share LockTXD, so only one frame is sent at a time, and replies are found by hunting for the ID
' byte and skipping frames that belong to other exchanges. A confirmed user-defined write of a
' nonzero value to register 310 turns on streaming mode (Opened). In that mode the base
' DataReceived handler cuts incoming bytes into 16-byte blocks and raises
' Slave_WriteMultipleRegisters, while the two user-defined requests return DEVICE_BUSY. Streaming
' ends through PreClose plus a streamed &HFF05 command block, or at once through an &HFF05 control
' write.
Imports System.ComponentModel
Imports System.IO.Ports
''' <summary>
''' Because the class inherits SerialPort, the object is the port itself: Open, IsOpen and the port
''' settings that are not shadowed below come straight from the base class.
''' </summary>
Public Class BiModbusRTU_M
    Inherits SerialPort


    ''' <summary>
    ''' Lookup table for the first running byte of the checksum, indexed by crchi Xor the next data
    ''' byte. It is filled in the constructor body, while CRCTableLo is filled at its declaration,
    ''' so both are ready before any request method can run.
    ''' </summary>
    Private CRCTableHi As Byte()
    Private components As System.ComponentModel.IContainer


    ''' <summary>
    ''' The streaming decoder reads up to 512000 bytes at a time, so the driver buffer is sized to
    ''' match before the port is opened.
    ''' </summary>
    Public Sub New()
        CRCTableHi = {&H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40, &H1, &HC0, &H80, &H41, &H1, &HC0, &H80, &H41, &H0, &HC1, &H81, &H40}

        ' Goes through MyBase because this class shadows ReadBufferSize with a property that
        ' returns False and drops writes. Writing it without the prefix would change nothing.
        MyBase.ReadBufferSize = 512000
    End Sub
    ''' <summary>
    ''' Companion table for the second running byte of the checksum, indexed the same way as
    ''' CRCTableHi.
    ''' </summary>
    Private CRCTableLo As Byte() = {&H0, &HC0, &HC1, &H1, &HC3, &H3, &H2, &HC2, &HC6, &H6, &H7, &HC7, &H5, &HC5, &HC4, &H4, &HCC, &HC, &HD, &HCD, &HF, &HCF, &HCE, &HE, &HA, &HCA, &HCB, &HB, &HC9, &H9, &H8, &HC8, &HD8, &H18, &H19, &HD9, &H1B, &HDB, &HDA, &H1A, &H1E, &HDE, &HDF, &H1F, &HDD, &H1D, &H1C, &HDC, &H14, &HD4, &HD5, &H15, &HD7, &H17, &H16, &HD6, &HD2, &H12, &H13, &HD3, &H11, &HD1, &HD0, &H10, &HF0, &H30, &H31, &HF1, &H33, &HF3, &HF2, &H32, &H36, &HF6, &HF7, &H37, &HF5, &H35, &H34, &HF4, &H3C, &HFC, &HFD, &H3D, &HFF, &H3F, &H3E, &HFE, &HFA, &H3A, &H3B, &HFB, &H39, &HF9, &HF8, &H38, &H28, &HE8, &HE9, &H29, &HEB, &H2B, &H2A, &HEA, &HEE, &H2E, &H2F, &HEF, &H2D, &HED, &HEC, &H2C, &HE4, &H24, &H25, &HE5, &H27, &HE7, &HE6, &H26, &H22, &HE2, &HE3, &H23, &HE1, &H21, &H20, &HE0, &HA0, &H60, &H61, &HA1, &H63, &HA3, &HA2, &H62, &H66, &HA6, &HA7, &H67, &HA5, &H65, &H64, &HA4, &H6C, &HAC, &HAD, &H6D, &HAF, &H6F, &H6E, &HAE, &HAA, &H6A, &H6B, &HAB, &H69, &HA9, &HA8, &H68, &H78, &HB8, &HB9, &H79, &HBB, &H7B, &H7A, &HBA, &HBE, &H7E, &H7F, &HBF, &H7D, &HBD, &HBC, &H7C, &HB4, &H74, &H75, &HB5, &H77, &HB7, &HB6, &H76, &H72, &HB2, &HB3, &H73, &HB1, &H71, &H70, &HB0, &H50, &H90, &H91, &H51, &H93, &H53, &H52, &H92, &H96, &H56, &H57, &H97, &H55, &H95, &H94, &H54, &H9C, &H5C, &H5D, &H9D, &H5F, &H9F, &H9E, &H5E, &H5A, &H9A, &H9B, &H5B, &H99, &H59, &H58, &H98, &H88, &H48, &H49, &H89, &H4B, &H8B, &H8A, &H4A, &H4E, &H8E, &H8F, &H4F, &H8D, &H4D, &H4C, &H8C, &H44, &H84, &H85, &H45, &H87, &H47, &H46, &H86, &H82, &H42, &H43, &H83, &H41, &H81, &H80, &H40}
    ''' <summary>
    ''' Function codes, as decimal strings, that the MCU uses for user-defined reads. The reply
    ''' parsers convert each entry with CByte for every byte received and skip replies with these
    ''' codes that belong to other exchanges.
    ''' </summary>
    Private PC_Slave_UserDefinedRead_FC As String() = {"13"}
    ''' <summary>
    ''' Function codes, as decimal strings, for user-defined writes. The parsers skip eight-byte
    ''' replies carrying them unless the code is the one the current request sent.
    ''' </summary>
    Private PC_Slave_UserDefinedWrite_FC As String() = {"14"}
    ''' <summary>
    ''' LockTXD is taken before a request frame is built and released once its bytes leave the
    ''' output buffer, on a drain timeout or on a write failure. A second request that finds it set
    ''' keeps returning CONTINUE_EXE from state 0. LockRXD is set while a reply frame is being
    ''' collected after its ID byte was seen.
    ''' </summary>
    Private LockTXD, LockRXD As Boolean
    ''' <summary>
    ''' Written as the first byte of every request, and the byte the reply parsers wait for before
    ''' they start collecting a frame.
    ''' </summary>
    Private MCU_Server_ID As Byte = 1
    Private CanDetect_MCU_Server As Boolean
    Private LicenseOK As Boolean
    ''' <summary>
    ''' True while streaming mode is on. Modbus_PC_server decodes only while it is set, and the
    ''' user-defined requests refuse with DEVICE_BUSY. It is set by a confirmed user-defined write
    ''' of a nonzero value to register 310, and cleared by a streamed &amp;HFF05 command block after
    ''' PreClose or by an &amp;HFF05 control write.
    ''' </summary>
    Private Opened As Boolean
    ''' <summary>
    ''' Pending close. It is armed while Opened, either by a zero write to register 310 or by an
    ''' &amp;HFF00 control write, and consumed by the stream decoder when a command block carries
    ''' &amp;HFF05 in its fourth word.
    ''' </summary>
    Private PreClose As Boolean
    ''' <summary>
    ''' Raised only by an &amp;HFF05 control write through WriteMultipleRegisters, and kept until
    ''' clearReset.
    ''' </summary>
    Private Reset As Boolean
    Private PCMaster_Read As Boolean
    Public DataPacket_Received As String
    ''' <summary>
    ''' Number of bytes held in Modbus_PC_server's ReadBuffer. Between calls it is the 0 to 15 bytes
    ''' of an incomplete 16-byte block, and it is zeroed when streaming is switched on.
    ''' </summary>
    Private ActualReadOut As Integer

    Private Shadows Sub InitializeComponent()
    End Sub
    ''' <summary>
    ''' Table-driven checksum over the first length bytes of data, with both running bytes seeded
    ''' with &amp;HFF. Each byte is XORed into crchi to form an index; crchi becomes crclo XOR
    ''' CRCTableHi at that index, and crclo becomes CRCTableLo at that index. A length of 0 returns
    ''' &amp;HFFFF. data must hold at least length bytes, and it is only read, never changed.
    ''' </summary>
    Private Function MODBUSReturnCRC(ByRef data As Byte(), ByVal length As UInt16) As UInt16


        Dim crchi As Byte = &HFF, crclo As Byte = &HFF
        Dim ctr As UInt16 = 0
        Dim i As Byte
        While length > 0
            length -= 1
            i = CByte(crchi Xor data(ctr))
            ctr += 1
            crchi = CByte(crclo Xor CRCTableHi(i))
            crclo = CRCTableLo(i)
        End While


        ' crchi goes in the low half and crclo in the high half. Callers therefore append tempCRC
        ' And &HFF first and tempCRC >> 8 second, and check a received frame against byte(n+1)*256
        ' + byte(n).
        Return (CUShort(crclo) << 8) Or CUShort(crchi)

    End Function

    ''' <summary>
    ''' quantity says how many leading entries of registers are valid, because the stream decoder
    ''' may pass a larger array that it reuses.
    ''' </summary>
    Public Delegate Sub Slave_WriteMultipleRegistersEventHandler(ByVal address As UInt16, ByVal quantity As UInt32, ByVal registers As Int16())

    ''' <summary>
    ''' Raised only from Modbus_PC_server, so it fires on the serial port's event thread, not on the
    ''' thread that calls the request methods. address is always 0. Data blocks arrive together in
    ''' one call with 8 values per block; each command block arrives in its own call with 4 values.
    ''' </summary>
    <Description("Write multiple Holding Registers from external to PC, PC is Modbus Server")>
    Public Event Slave_WriteMultipleRegisters As Slave_WriteMultipleRegistersEventHandler

    ''' <summary>
    ''' These event declarations keep the base serial events out of the designer and editor; the
    ''' class handles the base DataReceived itself in myDataReceived. Shadowing only applies to
    ''' references typed as this class, so code holding the object as a SerialPort still reaches the
    ''' base events.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Event DataReceived(ByVal sender As Object, ByVal e As SerialDataReceivedEventArgs)
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Event ErrorReceived(ByVal sender As Object, ByVal e As SerialErrorReceivedEventArgs)
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Event BiModbusRTU1_PinChanged(ByVal sender As Object, ByVal e As SerialPinChangedEventArgs)
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Event PinChanged(ByVal sender As Object, ByVal e As SerialPinChangedEventArgs)




    ''' <summary>
    ''' Like the properties that follow, this one is hidden from the designer and editor, returns a
    ''' fixed value and drops writes. Port settings therefore cannot be changed through a reference
    ''' typed as this class, and the base keeps whatever values it already has.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property DataBits() As Integer
        Get
            Return 8
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Property DiscardNull() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Property DtrEnable() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Property RtsEnable() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property Handshake() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property ParityReplace() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    ''' <summary>
    ''' Reads give False and writes are dropped, so the 512000 set through MyBase in the constructor
    ''' is the size the port really uses.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property ReadBufferSize() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property ReadTimeout() As Integer
        Get
            Return -1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property WriteBufferSize() As Boolean
        Get
            Return False
        End Get
        Set(ByVal value As Boolean)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property WriteTimeout() As Integer
        Get
            Return -1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property ReceivedBytesThreshold() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property NewLine() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property BreakState() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property CDHolding() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property CtsHolding() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property DsrHolding() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Property Encoding() As Integer
        Get
            Return 1
        End Get
        Set(ByVal value As Integer)
        End Set
    End Property
    ''' <summary>
    ''' The parameterless I/O members from here on do nothing and return -1, 0 or nothing. They
    ''' replace the base members with the same signature for callers of this class, which is why the
    ''' class itself always goes through MyBase (MyBase.ReadByte, MyBase.DiscardInBuffer,
    ''' MyBase.BytesToRead). Without the prefix, ReadByte would return -1.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function Read() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function ReadByte() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function ReadChar() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function ReadTo() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function ReadExisting() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function ReadLine() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function Write() As Integer
        Return -1
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Function WriteLine() As Integer
        Return -1
    End Function
    ''' <summary>
    ''' Shadows swaps the base BytesToRead property for a function that returns 0. The receive loops
    ''' use MyBase.BytesToRead; with Me.BytesToRead they would never run.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Function BytesToRead() As Integer
        Return 0
    End Function
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Shadows Function BytesToWrite() As Integer
        Return 0
    End Function
    ''' <summary>
    ''' Does nothing. The request methods drop stale input with MyBase.DiscardInBuffer instead.
    ''' </summary>
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Sub DiscardInBuffer()
    End Sub
    <Browsable(False), EditorBrowsable(EditorBrowsableState.Never), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Overloads Sub DiscardOutBuffer()
    End Sub
    ''' <summary>
    ''' Runs on the serial port's event thread whenever the base reports received data. Opened,
    ''' PreClose and ActualReadOut are changed here and also by the request methods on the caller's
    ''' thread.
    ''' </summary>
    Private Sub myDataReceived(sender As Object, e As SerialDataReceivedEventArgs) Handles MyBase.DataReceived
        Modbus_PC_server()
    End Sub

    ''' <summary>
    ''' Streaming decoder. It drains the base input into a persistent buffer, handles every complete
    ''' 16-byte block and carries the remainder over in ActualReadOut. Each block is eight 16-bit
    ''' words sent low byte first. A block whose first word is &amp;HFF00 is a command block, and
    ''' only its first four words are kept; any other block is a data block, and all eight words are
    ''' kept. Data blocks of a batch are reported together first, then each command block on its
    ''' own, whatever their order on the wire.
    ''' </summary>
    Private Sub Modbus_PC_server()
        Static Counter_Standard As Byte = 0
        ' Static, so the bytes of a partial block survive between DataReceived calls. It has room
        ' for the full 512000 bytes a single read may fill.
        Static ReadBuffer(512000) As Byte
        ' Holds the signed values of every data block in one batch; an upper bound of 255999 gives
        ' 256000 entries. The same array goes to every data event and is overwritten by the next
        ' batch, so a handler that keeps values must copy them.
        Static BuffertoValue(255999) As Int16
        Static ServerID_Buffer As Byte = 0

        Dim Is_Writing_Multiple_Register As Boolean

        Dim Counter_Standard_Writing As Integer = 0
        Dim Counter_Standard_Reading As Integer = 0
        ' Four signed words per command block. It is grown with ReDim when a batch holds more than
        ' 200 blocks.
        Dim Writing_Buffer(799) As Int16
        Dim monitoring_registers(3) As Int16
        Dim DataBlock_Ready As Boolean = False
        Dim monitoring_registers_shifted As UInt16
        Dim sumofact As Integer

        Dim i As Integer
        ' Nothing is decoded unless streaming is on. Bytes that arrive at other times stay in the
        ' driver buffer, where the request methods' reply parsers read them.
        If Opened Then
            If Not IsOpen Then Exit Sub
            Do While MyBase.BytesToRead > 0
                sumofact = 0
                ' Appends after the bytes left over from the previous pass and never fills past
                ' 512000.
                ActualReadOut += MyBase.Read(ReadBuffer, ActualReadOut, 512000 - ActualReadOut)
                ' Example: 8 leftover bytes plus 40 new ones give 48, so sumofact is 3 and
                ' ActualReadOut drops to 0. With 40 in total, sumofact is 2 and 8 bytes wait for
                ' the next pass.
                If ActualReadOut >= 16 Then
                    DataBlock_Ready = True
                    sumofact = ActualReadOut \ 16
                    ActualReadOut -= sumofact * 16
                End If
                If DataBlock_Ready Then
                    DataBlock_Ready = False

                    Counter_Standard_Writing = 0
                    Counter_Standard_Reading = 0
                    ' Resizes for the number of whole blocks in the batch, since in the worst case
                    ' every one of them is a command block.
                    If sumofact * 4 > Writing_Buffer.Length Then
                        ReDim Writing_Buffer(sumofact * 4 - 1)
                    End If
                    For i1 As Integer = 0 To sumofact - 1

                        For j As Integer = 0 To 7
                            ' Little-endian: the byte at the even offset is the low half, so the
                            ' bytes 00 FF give &HFF00.
                            monitoring_registers_shifted = ((CUShort(ReadBuffer(i1 * 16 + 2 * j + 1)) << 8) + ReadBuffer(i1 * 16 + 2 * j))
                            ' The first word of a block decides its kind, and
                            ' Is_Writing_Multiple_Register carries that decision over the other
                            ' seven words. The counters are bumped here, so each counter minus one
                            ' indexes the current block's slot in its output buffer.
                            If j = 0 Then
                                If monitoring_registers_shifted = &HFF00 Then
                                    Is_Writing_Multiple_Register = False
                                    Counter_Standard_Writing += 1
                                Else
                                    Is_Writing_Multiple_Register = True
                                    Counter_Standard_Reading += 1
                                End If
                            End If

                            If Is_Writing_Multiple_Register Then
                                ' Stored as two's complement, so &HFFFE becomes -2. The first word
                                ' of a data block is stored too, at offset 0 of its 8-entry slot.
                                BuffertoValue((Counter_Standard_Reading - 1) * 8 + j) =
                                            CType(IIf(monitoring_registers_shifted >= &H8000US, monitoring_registers_shifted - 65536, monitoring_registers_shifted), Int16)
                            Else

                                ' Closing takes both steps: PreClose must already be armed, and
                                ' the command block's fourth word must be &HFF05. Input still in
                                ' the driver buffer is thrown away, but the blocks already read in
                                ' this batch are still decoded and reported.
                                If j = 3 AndAlso PreClose Then
                                    If monitoring_registers_shifted = &HFF05US Then
                                        PreClose = False
                                        If IsOpen Then
                                            MyBase.DiscardInBuffer()
                                        End If
                                        Opened = False
                                    End If
                                End If

                                ' Words 4 to 7 of a command block are read but not kept.
                                If j < 4 Then
                                    Writing_Buffer((Counter_Standard_Writing - 1) * 4 + j) =
                                            CType(IIf(monitoring_registers_shifted >= &H8000US, monitoring_registers_shifted - 65536, monitoring_registers_shifted), Int16)
                                End If

                            End If

                        Next j

                    Next i1

                    If Counter_Standard_Reading > 0 Then

                        ' Guards the size of BuffertoValue; 32000 data blocks fill it exactly.
                        If 8 * Counter_Standard_Reading <= 256000 Then

                            ' Quantity is 8 per data block, so 3 data blocks give 24 valid entries
                            ' at the front of BuffertoValue.
                            RaiseEvent Slave_WriteMultipleRegisters(0, 8 * Counter_Standard_Reading, BuffertoValue)
                        End If

                    End If


                    If Counter_Standard_Writing > 0 Then
                        ' Each command block is reported on its own with four values, after the
                        ' data event and in arrival order. monitoring_registers is reused for each
                        ' of these calls.
                        For j As Integer = 0 To Counter_Standard_Writing - 1
                            monitoring_registers(0) = Writing_Buffer(j * 4)
                            monitoring_registers(1) = Writing_Buffer(j * 4 + 1)
                            monitoring_registers(2) = Writing_Buffer(j * 4 + 2)
                            monitoring_registers(3) = Writing_Buffer(j * 4 + 3)
                            RaiseEvent Slave_WriteMultipleRegisters(0, 4, monitoring_registers)

                        Next j

                    End If

                End If
                ' Moves the 0 to 15 leftover bytes to the front so the next read appends after
                ' them. When no block was completed, sumofact is 0 and this copies the bytes onto
                ' themselves.
                If ActualReadOut > 0 Then
                    For i = 0 To ActualReadOut - 1
                        ReadBuffer(i) = ReadBuffer(sumofact * 16 + i)
                    Next i
                End If

            Loop
        End If

    End Sub


    ''' <summary>
    ''' A new ID applies to frames built afterwards and changes which byte the reply parsers accept
    ''' as a frame start.
    ''' </summary>
    <Description("Micro controller  as Modbus Server ID")>
    Public Property MCU_ID() As Byte
        Get
            Return MCU_Server_ID
        End Get
        Set(ByVal Value As Byte)
            MCU_Server_ID = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter keeps the new array only if every entry converts with Convert.ToByte (a decimal
    ''' string from 0 to 255) and none is 3, 4, 6 or 16. Otherwise it shows a message box and keeps
    ''' the old array unchanged. It does not compare against the write codes, so a clash is caught
    ''' only when the write codes are assigned after the read codes.
    ''' </summary>
    <DefaultValue(New String() {"13"}), Description("PC as Modbus Server ID, its Function code for user defined reading Registers, Default Value=13 ")>
    Public Property PC_UserDefinedRead_FC() As String()
        Get
            Return PC_Slave_UserDefinedRead_FC
        End Get
        Set(ByVal Value As String())
            Dim temp As Byte, stpos As Integer

            For stpos = 0 To value.Length - 1
                Try
                    temp = Convert.ToByte(value(stpos))
                Catch ex As Exception
                    MsgBox("Must be one byte Decimal Digit", MsgBoxStyle.OkOnly)
                    Exit Property
                End Try

                If temp = 3 OrElse temp = 4 OrElse temp = 6 OrElse temp = 16 Then
                    MsgBox("conflict with existing function code", MsgBoxStyle.OkOnly)
                    Exit Property

                End If
            Next stpos
            ' Stores the caller's array reference, so the reply parsers see any later edits to its
            ' elements.
            PC_Slave_UserDefinedRead_FC = value
        End Set
    End Property
    ''' <summary>
    ''' Same checks as the read-code setter, plus each entry must differ from every current read
    ''' code. The read codes are converted with Convert.ToByte on each comparison.
    ''' </summary>
    <DefaultValue(New String() {"14"}), Description("PC as Modbus Server ID, its Function code for user defined writing Registers, Default Value=14 ")>
    Public Property PC_UserDefinedWrite_FC() As String()
        Get
            Return PC_Slave_UserDefinedWrite_FC
        End Get
        Set(ByVal Value As String())
            Dim temp As Byte, stpos As Integer

            For stpos = 0 To value.Length - 1
                Try
                    temp = Convert.ToByte(value(stpos))
                Catch ex As Exception
                    MsgBox("Must be one byte Decimal Digit", MsgBoxStyle.OkOnly)
                    Exit Property
                End Try

                If temp = 3 OrElse temp = 4 OrElse temp = 6 OrElse temp = 16 Then
                    MsgBox("conflict with existing function code", MsgBoxStyle.OkOnly)
                    Exit Property
                Else
                    For i As Integer = 0 To PC_Slave_UserDefinedRead_FC.Length - 1

                        If temp = Convert.ToByte(PC_Slave_UserDefinedRead_FC(i)) Then
                            MsgBox("conflict with user defined reading function code", MsgBoxStyle.OkOnly)
                            Exit Property
                        End If

                    Next i
                End If

            Next stpos
            PC_Slave_UserDefinedWrite_FC = value
        End Set
    End Property

    ''' <summary>
    ''' Sends a function 16 frame as a state machine: call it again with the same arguments until it
    ''' returns something other than CONTINUE_EXE. Its state lives in Static variables shared by all
    ''' calls, so only one such write runs at a time. It does not refuse while Opened and reads no
    ''' reply, so SUCCESS only means the output buffer drained. That makes it the path for the
    ''' &amp;HFF00 and &amp;HFF05 control writes during streaming.
    ''' </summary>
    Public Function WriteMultipleRegisters(ByVal address As UInt16, ByVal quantity As UInt16, ByVal registers As Int16()) As Result

        Dim tempCRC As UInt16
        Static State_Standard As Byte = 0
        Static System_Time As Long
        Static QE As UInt16
        Static V_Offset As UInt16
        Dim TXD_buffer As Byte() = New Byte(256) {}

        Dim ex As Exception

        Static RXD_buffer(7) As Byte

        Static Message_Trapped As Boolean = False

        Static Counter_RXD As Byte = 0

        Select Case State_Standard

            Case 0

                Counter_RXD = 0

                QE = quantity
                V_Offset = address

                ' Quantity must be 1 to 123 (&H7B). That is 246 data bytes, so with 9 header and
                ' checksum bytes the frame fits the 257-byte TXD_buffer.
                If quantity < 1 OrElse quantity > &H7BUS Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If

                ' Added as UInt32 so the sum cannot overflow. For example, address 65530 with
                ' quantity 6 gives 65536 and is refused.
                If CUInt(address) + CUInt(quantity) > 65535 Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If

                ' State_Standard stays at 0, so the next call starts over once the other request
                ' lets go of the lock.
                If LockTXD Then
                    Return Result.CONTINUE_EXE

                Else
                    LockTXD = True
                End If
                ' Frame layout: ID, function code, address and quantity high byte first, then the
                ' byte count, the data and the checksum.
                TXD_buffer(0) = MCU_Server_ID
                TXD_buffer(1) = &H10 'Write Multiple Registers code
                TXD_buffer(2) = Convert.ToByte(address >> 8)
                TXD_buffer(3) = Convert.ToByte(address And &HFFUS)
                TXD_buffer(4) = Convert.ToByte(quantity >> 8)
                TXD_buffer(5) = Convert.ToByte(quantity And &HFFUS)
                ' The byte count is twice the quantity, at most 246, so it fits in one byte.
                TXD_buffer(6) = Convert.ToByte(quantity << 1)
                For i As Integer = 0 To quantity - 1
                    ' High byte of a signed register: the arithmetic shift gives -128 to 127, and
                    ' negative results are moved into 0 to 255. For example, -2 (&HFFFE) shifts to
                    ' -1 and becomes 255, and -2 And &HFF gives 254.
                    TXD_buffer(7 + 2 * i) = CByte(IIf((registers(i) >> 8) < 0, 256 + CShort(registers(i) >> 8), CShort(registers(i) >> 8)))
                    TXD_buffer(7 + 2 * i + 1) = registers(i) And &HFF

                Next

                ' The checksum covers the ID through the last data byte. For 8 registers that is 7
                ' + 16 = 23 bytes, and the whole frame is 25 bytes.
                tempCRC = MODBUSReturnCRC(TXD_buffer, 7 + 2 * quantity
                                          )
                TXD_buffer(2 * quantity + 7) = tempCRC And &HFFUS
                TXD_buffer(2 * quantity + 8) = (tempCRC >> 8) And &HFFUS

                ' If the first write throws, the port is reopened and the write retried once. If
                ' that fails too, the lock is released before the exception goes on.
                Try
                    MyBase.Write(TXD_buffer, 0, 2 * quantity + 9)
                Catch ex
                    Try
                        Open()
                        MyBase.Write(TXD_buffer, 0, 2 * quantity + 9)
                    Catch
                        LockTXD = False
                        Throw
                    End Try
                End Try

                ' Starts the 0.3 s drain limit checked in state 1 (3,000,000 ticks of 100 ns).
                State_Standard = 1
                System_Time = Now.Ticks
                Return Result.CONTINUE_EXE
            Case 1
                ' Waits only for the base output buffer to empty. A transmit that is still stuck
                ' after 0.3 s is abandoned, its output discarded and the lock released.
                If MyBase.BytesToWrite > 0 Then
                    If (Now.Ticks - System_Time) > 3000000L Then
                        State_Standard = 0
                        LockTXD = False
                        MyBase.DiscardOutBuffer()
                        Return Result.RESPONSE_TIMEOUT
                    Else
                        Return Result.CONTINUE_EXE

                    End If

                Else
                    LockTXD = False
                    State_Standard = 0

                    ' Control writes are recognised only with exactly 8 registers, from register 0
                    ' of the array passed to this final call. As Int16, &HFF00S is -256 and
                    ' &HFF05S is -251.
                    If QE = 8 Then

                        If registers(0) = &HFF00S Then
                            If Opened Then

                                ' &HFF00 only arms the close; streaming goes on until a streamed
                                ' command block confirms with &HFF05.
                                PreClose = True

                            End If

                        ElseIf registers(0) = &HFF05S Then
                            ' &HFF05 stops streaming at once, clears both locks and any pending
                            ' close, drops unread input and sets Reset for getReset.
                            Opened = False
                            PreClose = False
                            LockTXD = False
                            LockRXD = False
                            Reset = True
                            MyBase.DiscardInBuffer()

                        End If

                    End If
                    Return Result.SUCCESS

                End If
            Case Else
                Return Result.CONTINUE_EXE
        End Select
    End Function

    ''' <summary>
    ''' Sends a register write with a caller-chosen function code and waits for the MCU's echo. Like
    ''' WriteMultipleRegisters, it is called again with the same arguments until the result is not
    ''' CONTINUE_EXE. State 0 builds and sends, 1 waits for the output to drain, 2 hunts for the ID
    ''' byte, and 3 collects the frame and decides. Frames from other exchanges are skipped by their
    ''' length and the hunt restarts, so stale replies do not end the call.
    ''' </summary>
    Public Function WriteUserDefinedRegisters(ByVal fc As Byte,
                                      ByVal address As UInt16,
                                       ByVal quantity As UInt16,
                                       ByVal registers As Int16()) As Result


        Static State_Standard As Byte = 0
        Dim TXD_buffer(256) As Byte
        Static MonitoringBuffer(255) As Byte
        Static ByteCounter_Reading As Byte = 0
        Dim tempCRC As UInt16
        Static System_Time As Long
        Static Function_code As UInt16
        Static CanDetectReadLength As Boolean = False
        ' QE and V_Offset keep the request's quantity and address so the echoed frame can be
        ' matched against them.
        Static QE As UInt16
        Static V_Offset As UInt16

        Select Case State_Standard

            Case 0
                ' While streaming, the stream decoder consumes every incoming byte, so no reply
                ' could reach the parser here.
                If Opened Then
                    Return Result.DEVICE_BUSY
                End If
                ByteCounter_Reading = 0
                Function_code = fc
                QE = quantity

                V_Offset = address

                ' Same 1 to 123 range and address limit as WriteMultipleRegisters, for the same
                ' frame size.
                If quantity < 1 OrElse quantity > &H7BUS Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If

                If CUInt(address) + CUInt(quantity) > 65535 Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If
                If LockTXD Then
                    Return Result.CONTINUE_EXE

                Else
                    LockTXD = True
                End If
                TXD_buffer(0) = MCU_Server_ID
                TXD_buffer(1) = fc 'Write User Defined as multiple Registers code

                TXD_buffer(2) = Convert.ToByte(address >> 8)
                TXD_buffer(3) = Convert.ToByte(address And &HFFUS)
                TXD_buffer(4) = Convert.ToByte(quantity >> 8)
                TXD_buffer(5) = Convert.ToByte(quantity And &HFFUS)
                TXD_buffer(6) = Convert.ToByte(quantity << 1)

                For i As Integer = 0 To quantity - 1
                    TXD_buffer(7 + 2 * i) = CByte(IIf((registers(i) >> 8) < 0, 256 + CShort(registers(i) >> 8), CShort(registers(i) >> 8)))
                    TXD_buffer(7 + 2 * i + 1) = registers(i) And &HFF

                Next

                tempCRC = MODBUSReturnCRC(TXD_buffer, 7 + 2 * quantity
                                          )
                TXD_buffer(2 * quantity + 7) = tempCRC And &HFFUS
                TXD_buffer(2 * quantity + 8) = (tempCRC >> 8) And &HFFUS

                ' Checked after the frame is built but before anything is sent; the lock is
                ' released so other requests are not blocked.
                If Not IsOpen Then
                    LockTXD = False
                    Return Result.NEGATIVE_ACKNOWLEDGE
                End If
                ' Drops stale input before sending, so the ID hunt in state 2 only sees bytes that
                ' arrived after this request.
                MyBase.DiscardInBuffer()
                MyBase.Write(TXD_buffer, 0, 2 * quantity + 9)

                State_Standard = 1
                System_Time = Now.Ticks
                Return Result.CONTINUE_EXE
            Case 1
                If Not IsOpen Then
                    State_Standard = 0
                    LockTXD = False
                    Return Result.NEGATIVE_ACKNOWLEDGE
                End If
                If MyBase.BytesToWrite > 0 Then
                    If (Now.Ticks - System_Time) > 3000000L Then
                        State_Standard = 0
                        LockTXD = False
                        MyBase.DiscardOutBuffer()
                        Return Result.RESPONSE_TIMEOUT
                    Else
                        Return Result.CONTINUE_EXE

                    End If
                Else
                    ' The transmit lock is released as soon as the frame has left, before the
                    ' reply arrives. The 2.8 s reply limit (28,000,000 ticks) starts now.
                    LockTXD = False

                    System_Time = Now.Ticks
                    CanDetect_MCU_Server = True
                    State_Standard = 2
                    Return Result.CONTINUE_EXE
                End If
            Case 2
                ' Bytes before the first one equal to MCU_Server_ID are thrown away one at a time.
                ' ByteCounter_Reading is 0 here, so each candidate is written to index 0 and the
                ' matching one stays as the frame start.
                While MyBase.BytesToRead > 0
                    MonitoringBuffer(ByteCounter_Reading) = CByte(MyBase.ReadByte())

                    If MonitoringBuffer(ByteCounter_Reading) = MCU_Server_ID Then

                        ByteCounter_Reading += 1

                        State_Standard = 3

                        LockRXD = True
                        System_Time = Now.Ticks

                        Return Result.CONTINUE_EXE
                    End If
                End While

                ' 2.8 s without seeing the ID byte ends the call with RESPONSE_TIMEOUT.
                If (Now.Ticks - System_Time) > 28000000L Then
                    CanDetect_MCU_Server = False
                    State_Standard = 0
                    ByteCounter_Reading = 0

                    LockRXD = False
                    Return Result.RESPONSE_TIMEOUT
                Else
                    Return Result.CONTINUE_EXE
                End If

            Case 3
                While MyBase.BytesToRead > 0

                    MonitoringBuffer(ByteCounter_Reading) = CByte(MyBase.ReadByte())
                    ' Writes at the current index first, then holds the counter at 254 so the
                    ' increment below reaches at most 255. An overlong frame keeps overwriting the
                    ' last slot instead of overflowing the Byte counter or the buffer.
                    If ByteCounter_Reading > 254 Then ByteCounter_Reading = 254

                    ' System_Time is reset after every byte, so this limit applies to the gap
                    ' between bytes, not to the whole frame.
                    If (Now.Ticks - System_Time) > 28000000L Then
                        CanDetect_MCU_Server = False
                        State_Standard = 0
                        ByteCounter_Reading = 0

                        LockRXD = False
                        Return Result.RESPONSE_TIMEOUT
                    End If

                    ByteCounter_Reading += 1
                    System_Time = Now.Ticks
                    ' An exception reply is five bytes: ID, function code with bit 7 set,
                    ' exception code and two checksum bytes. The checksum covers the first three.
                    If ByteCounter_Reading = 5 AndAlso (MonitoringBuffer(1) And &H80US) = 128 Then ' if it is an exception response
                        CanDetectReadLength = False

                        tempCRC = MODBUSReturnCRC(MonitoringBuffer, 3
                                                  )
                        If tempCRC = MonitoringBuffer(4) * 256 + MonitoringBuffer(3) Then
                            ' The reply counts as this request's answer when its code without bit
                            ' 7 is Function_code or 0. Exception codes 1 to 4 map to their Result
                            ' values, and any other code gives NEGATIVE_ACKNOWLEDGE. A different
                            ' code means the exception answered something else, so the hunt
                            ' restarts.
                            If ((MonitoringBuffer(1) And &H7FUS) = Function_code) OrElse ((MonitoringBuffer(1) And &H7FUS) = 0) Then
                                State_Standard = 0
                                ByteCounter_Reading = 0

                                LockRXD = False

                                If MonitoringBuffer(2) = 1 Then
                                    Return Result.ILLEGAL_FUNCTION
                                ElseIf MonitoringBuffer(2) = 2 Then
                                    Return Result.ILLEGAL_DATA_ADDRESS
                                ElseIf MonitoringBuffer(2) = 3 Then
                                    Return Result.ILLEGAL_DATA_VALUE
                                ElseIf MonitoringBuffer(2) = 4 Then
                                    Return Result.SLAVE_DEVICE_FAILURE
                                Else
                                    Return Result.NEGATIVE_ACKNOWLEDGE
                                End If

                            Else
                                LockRXD = False
                                CanDetect_MCU_Server = True
                                State_Standard = 2
                                ByteCounter_Reading = 0

                                Return Result.CONTINUE_EXE
                            End If


                        Else
                            State_Standard = 0
                            ByteCounter_Reading = 0

                            LockRXD = False
                            Return Result.CRC
                        End If
                    End If

                    ' A write echo is eight bytes: ID, code, address, quantity and checksum. An
                    ' echo whose address or quantity differs from this request is treated as
                    ' belonging to another exchange.
                    If MonitoringBuffer(1) = Function_code AndAlso ByteCounter_Reading = 8 Then

                        If MonitoringBuffer(2) * 256 + MonitoringBuffer(3) <> V_Offset Then
                            CanDetectReadLength = True
                        ElseIf MonitoringBuffer(4) * 256 + MonitoringBuffer(5) <> QE Then
                            CanDetectReadLength = True
                        Else
                            CanDetectReadLength = False
                        End If

                    End If

                    If MonitoringBuffer(1) = Function_code AndAlso ByteCounter_Reading = 8 Then


                        ' A foreign echo is dropped without checking its checksum, and the ID hunt
                        ' resumes.
                        If CanDetectReadLength Then
                            CanDetectReadLength = False
                            LockRXD = False
                            CanDetect_MCU_Server = True
                            State_Standard = 2
                            ByteCounter_Reading = 0

                            Return Result.CONTINUE_EXE
                        End If
                        ' The echo's checksum covers the first six bytes and is stored low byte
                        ' first at index 6.
                        tempCRC = MODBUSReturnCRC(MonitoringBuffer, 6)
                        If tempCRC = MonitoringBuffer(7) * 256 + MonitoringBuffer(6) Then
                            State_Standard = 0
                            ByteCounter_Reading = 0

                            LockRXD = False
                            ' If the written range covers register 310, its value switches
                            ' streaming. For example, address 300 with quantity 20 puts it at
                            ' registers(10). A nonzero value turns Opened on and empties the
                            ' stream buffer, and from then on Modbus_PC_server consumes incoming
                            ' bytes; a zero value while streaming arms PreClose.
                            If V_Offset <= 310 AndAlso V_Offset + QE > 310 Then
                                If registers(310 - V_Offset) <> 0 Then
                                    Opened = True
                                    ActualReadOut = 0
                                ElseIf Opened Then
                                    PreClose = True
                                End If
                            End If

                            Return Result.SUCCESS
                        Else
                            State_Standard = 0
                            ByteCounter_Reading = 0
                            LockRXD = False

                            Return Result.CRC
                        End If
                    End If

                    ' Replies of function 4, and of function 3 below, are skipped once their full
                    ' length has arrived. A byte count of 6 in the third byte gives 2*3+5 = 11
                    ' bytes. A byte count above 250 is dropped as soon as it is seen.
                    If MonitoringBuffer(1) = 4 AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0


                        Return Result.CONTINUE_EXE
                    End If

                    If MonitoringBuffer(1) = 3 AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0


                        Return Result.CONTINUE_EXE
                    End If

                    ' Replies carrying any configured user-defined read code are skipped the same
                    ' way, by their byte count.
                    For i As Integer = 0 To PC_Slave_UserDefinedRead_FC.Length - 1

                        If MonitoringBuffer(1) = CByte(PC_Slave_UserDefinedRead_FC(i)) AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                            LockRXD = False
                            CanDetect_MCU_Server = True
                            State_Standard = 2
                            ByteCounter_Reading = 0
                            'Reading function code,  such as Function codes 1 (Read coils), 2 (Read Discrete Inputs), 3 (Read Multiple Holding Registers), 4 (Read Input registers)
                            Return Result.CONTINUE_EXE
                        End If

                    Next i

                    ' A configured write code that equals this request's own code is left to the
                    ' echo check above. Replies with other configured write codes are skipped
                    ' after eight bytes.
                    For i As Integer = 0 To PC_Slave_UserDefinedWrite_FC.Length - 1

                        If Function_code = CByte(PC_Slave_UserDefinedWrite_FC(i)) Then
                            'Writing function code,  such as Function codes 5 (Write coil), 6 (Write register), 15 (Write multiple coils) and function codes 16 (Write multiple holding registers)
                        Else
                            If MonitoringBuffer(1) = CByte(PC_Slave_UserDefinedWrite_FC(i)) AndAlso ByteCounter_Reading = 8 Then

                                LockRXD = False
                                CanDetect_MCU_Server = True
                                State_Standard = 2
                                ByteCounter_Reading = 0

                                Return Result.CONTINUE_EXE
                            End If
                        End If
                    Next i

                    ' Eight-byte replies of functions 6 and 16 belong to other writes and are
                    ' skipped.
                    If MonitoringBuffer(1) = 6 AndAlso ByteCounter_Reading = 8 Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0


                        Return Result.CONTINUE_EXE
                    End If
                    If MonitoringBuffer(1) = 16 AndAlso ByteCounter_Reading = 8 Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0


                        Return Result.CONTINUE_EXE
                    End If

                End While

                ' Reached when no more bytes are waiting. The call times out if 2.8 s have passed
                ' since the last byte.
                If (Now.Ticks - System_Time) > 28000000L Then
                    State_Standard = 0
                    ByteCounter_Reading = 0

                    LockRXD = False
                    Return Result.RESPONSE_TIMEOUT

                End If
        End Select
        Return Result.CONTINUE_EXE

    End Function

    ''' <summary>
    ''' Reads quantity registers with a caller-chosen function code into registers, using the same
    ''' four states and skip rules as WriteUserDefinedRegisters. The request is eight bytes: ID,
    ''' code, address, quantity and checksum. A reply is accepted only if its checksum matches and
    ''' its byte count is 2*quantity. registers is written only on SUCCESS and must have at least
    ''' quantity entries.
    ''' </summary>
    Public Function ReadUserDefinedRegisters(ByVal fc As Byte,
                                      ByVal address As UInt16,
                                       ByVal quantity As UInt16,
                                       ByVal registers As Int16()) As Result


        Static State_Standard As Byte = 0
        Dim TXD_buffer(7) As Byte
        Static MonitoringBuffer(256) As Byte
        Dim readValue As UInt16
        Dim tempCRC As UInt16
        Static ByteCounter_Reading As Byte = 0
        Static System_Time As Long
        Static Function_code As Byte

        Static CanDetectReadLength As Boolean = False

        ' tempQuantity is the register count expected from the reply now being collected.
        ' Previous_Quantity keeps the request's own count while a reply of another length is being
        ' skipped.
        Static tempQuantity As UInt16
        Static Previous_Quantity As UInt16

        Select Case State_Standard

            Case 0
                If Opened Then
                    Return Result.DEVICE_BUSY
                End If
                ByteCounter_Reading = 0
                Function_code = fc

                tempQuantity = quantity

                ' Quantity must be 1 to 125 (&H7D). 250 data bytes plus ID, code, byte count and
                ' checksum make a 255-byte reply, which fits MonitoringBuffer.
                If quantity < 1 OrElse quantity > &H7DUS Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If

                If CUInt(address) + CUInt(quantity) > 65535 Then
                    Return Result.ILLEGAL_DATA_ADDRESS
                End If
                If LockTXD Then
                    Return Result.CONTINUE_EXE

                Else
                    LockTXD = True
                End If
                TXD_buffer(0) = MCU_Server_ID
                TXD_buffer(1) = fc
                TXD_buffer(2) = Convert.ToByte(address >> 8)
                TXD_buffer(3) = Convert.ToByte(address And &HFFUS)
                TXD_buffer(4) = Convert.ToByte(quantity >> 8)
                TXD_buffer(5) = Convert.ToByte(quantity And &HFFUS)

                tempCRC = MODBUSReturnCRC(TXD_buffer, 6)
                TXD_buffer(6) = tempCRC And &HFFUS
                TXD_buffer(7) = (tempCRC >> 8) And &HFFUS

                If Not IsOpen Then
                    LockTXD = False
                    Return Result.NEGATIVE_ACKNOWLEDGE
                End If
                ' Drops stale input so the hunt starts with bytes that arrive after this request.
                MyBase.DiscardInBuffer()

                MyBase.Write(TXD_buffer, 0, 8)

                State_Standard = 1
                System_Time = Now.Ticks
                Return Result.CONTINUE_EXE
            Case 1
                If MyBase.BytesToWrite > 0 Then
                    If (Now.Ticks - System_Time) > 3000000L Then
                        State_Standard = 0
                        LockTXD = False
                        MyBase.DiscardOutBuffer()

                        Return Result.RESPONSE_TIMEOUT
                    Else
                        Return Result.CONTINUE_EXE

                    End If
                Else
                    LockTXD = False
                    ' From here the 2.8 s limit applies, first to finding the ID byte and then to
                    ' each gap between bytes.
                    System_Time = Now.Ticks  'reset the Reading time out timing
                    CanDetect_MCU_Server = True
                    State_Standard = 2
                    Return Result.CONTINUE_EXE
                End If
            Case 2
                While MyBase.BytesToRead > 0
                    MonitoringBuffer(ByteCounter_Reading) = CByte(MyBase.ReadByte())

                    If MonitoringBuffer(ByteCounter_Reading) = MCU_Server_ID Then
                        ByteCounter_Reading = ByteCounter_Reading + 1

                        State_Standard = 3
                        LockRXD = True
                        System_Time = Now.Ticks  'reset the Reading time out timing

                        Return Result.CONTINUE_EXE

                    End If

                End While
                If (Now.Ticks - System_Time) > 28000000L Then
                    CanDetect_MCU_Server = False
                    State_Standard = 0
                    ByteCounter_Reading = 0

                    LockRXD = False
                    Return Result.RESPONSE_TIMEOUT
                Else
                    Return Result.CONTINUE_EXE
                End If

            Case 3
                While MyBase.BytesToRead > 0
                    MonitoringBuffer(ByteCounter_Reading) = CByte(MyBase.ReadByte())
                    ' Same cap as in WriteUserDefinedRegisters: it keeps the Byte counter and the
                    ' index within 255.
                    If ByteCounter_Reading > 254 Then ByteCounter_Reading = 254

                    ByteCounter_Reading = ByteCounter_Reading + 1
                    ' Unlike the write method, the gap limit is checked only after the loop, once
                    ' no bytes are waiting.
                    System_Time = Now.Ticks  'reset the Reading time out timing

                    If ByteCounter_Reading = 5 AndAlso (MonitoringBuffer(1) And &H80US) = 128 Then ' if it is an exception response
                        CanDetectReadLength = False

                        tempCRC = MODBUSReturnCRC(MonitoringBuffer, 3
                                                  )
                        If tempCRC = MonitoringBuffer(4) * 256 + MonitoringBuffer(3) Then
                            If ((MonitoringBuffer(1) And &H7FUS) = Function_code) OrElse ((MonitoringBuffer(1) And &H7FUS) = 0) Then
                                State_Standard = 0
                                ByteCounter_Reading = 0

                                LockRXD = False

                                If MonitoringBuffer(2) = 1 Then
                                    Return Result.ILLEGAL_FUNCTION
                                ElseIf MonitoringBuffer(2) = 2 Then
                                    Return Result.ILLEGAL_DATA_ADDRESS
                                ElseIf MonitoringBuffer(2) = 3 Then
                                    Return Result.ILLEGAL_DATA_VALUE
                                ElseIf MonitoringBuffer(2) = 4 Then
                                    Return Result.SLAVE_DEVICE_FAILURE
                                Else
                                    Return Result.NEGATIVE_ACKNOWLEDGE
                                End If

                            Else
                                LockRXD = False
                                CanDetect_MCU_Server = True
                                State_Standard = 2
                                ByteCounter_Reading = 0

                                Return Result.CONTINUE_EXE
                            End If


                        Else
                            State_Standard = 0
                            ByteCounter_Reading = 0

                            LockRXD = False
                            Return Result.CRC

                        End If
                    End If
                    ' By the third byte the byte count is known. If it is not twice the expected
                    ' quantity, the reply is taken as foreign: the request's count is saved, and
                    ' tempQuantity switches to the reply's own count so the loop knows where the
                    ' frame ends. For example, expecting 10 registers, a byte count of 6 sets
                    ' tempQuantity to 3 and the frame is skipped after 11 bytes.
                    If MonitoringBuffer(1) = Function_code AndAlso ByteCounter_Reading = 3 Then


                        If MonitoringBuffer(2) <> 2 * tempQuantity Then
                            Previous_Quantity = tempQuantity
                            tempQuantity = CType(MonitoringBuffer(2) \ 2, UInt16)
                            ' A byte count of 252 or more would mean over 125 registers, and the
                            ' call ends with SLAVE_DEVICE_FAILURE.
                            If tempQuantity > 125 Then
                                CanDetectReadLength = False
                                State_Standard = 0
                                ByteCounter_Reading = 0
                                LockRXD = False
                                Return Result.SLAVE_DEVICE_FAILURE
                            End If
                            CanDetectReadLength = True
                        Else
                            CanDetectReadLength = False

                        End If

                    End If
                    ' The full frame length uses the expected quantity: for example, 10 registers
                    ' give 25 bytes. A frame marked to be skipped ends at its own length.
                    If MonitoringBuffer(1) = Function_code AndAlso ByteCounter_Reading = 2 * tempQuantity + 5 Then


                        ' Restores the expected quantity so the next frame is measured against
                        ' this request again.
                        If CanDetectReadLength Then
                            CanDetectReadLength = False

                            LockRXD = False
                            CanDetect_MCU_Server = True
                            State_Standard = 2
                            ByteCounter_Reading = 0

                            tempQuantity = Previous_Quantity


                            Return Result.CONTINUE_EXE

                        End If

                        ' The checksum covers ID, code, byte count and 2*quantity data bytes. For
                        ' quantity 3 it covers 9 bytes and is read from bytes 9 (low) and 10
                        ' (high).
                        tempCRC = MODBUSReturnCRC(MonitoringBuffer, 2 * quantity + 3
                                                  )
                        If tempCRC = MonitoringBuffer(2 * quantity + 4) * 256 + MonitoringBuffer(2 * quantity + 3) Then
                            State_Standard = 0
                            ByteCounter_Reading = 0

                            LockRXD = False
                            ' The byte count is checked again after the checksum; values are
                            ' converted only if it is exactly 2*quantity.
                            If (2US * quantity) = MonitoringBuffer(2) Then

                                For i As Integer = 0 To quantity - 1
                                    ' Registers arrive high byte first and are stored signed: the
                                    ' bytes &HFF, &H38 give 65336, which becomes -200.
                                    readValue = CUShort(MonitoringBuffer(3 + i * 2) * 256 + MonitoringBuffer(4 + i * 2))
                                    registers(i) = CType(IIf(readValue > &H7FFFUS, readValue - 65536, readValue), Int16)

                                Next i

                                Return Result.SUCCESS

                            Else
                                Return Result.SLAVE_DEVICE_FAILURE

                            End If
                        Else
                            State_Standard = 0
                            ByteCounter_Reading = 0

                            LockRXD = False

                            Return Result.CRC

                        End If
                    End If

                    ' Replies of functions 4 and 3 are skipped by the same length rule as in
                    ' WriteUserDefinedRegisters.
                    If MonitoringBuffer(1) = 4 AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0

                        Return Result.CONTINUE_EXE
                    End If

                    If MonitoringBuffer(1) = 3 AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0

                        Return Result.CONTINUE_EXE
                    End If

                    ' A configured read code equal to this request's own code is left to the
                    ' length logic above. Replies with other configured read codes are skipped at
                    ' their full length.
                    For i As Integer = 0 To PC_Slave_UserDefinedRead_FC.Length - 1

                        If Function_code = CByte(PC_Slave_UserDefinedRead_FC(i)) Then
                            'Reading function code,  such as Function codes 1 (Read coils), 2 (Read Discrete Inputs), 3 (Read Multiple Holding Registers), 4 (Read Input registers)
                        Else

                            If MonitoringBuffer(1) = CType(PC_Slave_UserDefinedRead_FC(i), Byte) AndAlso (ByteCounter_Reading = 2 * ((CUShort(MonitoringBuffer(2))) \ 2US) + 5US OrElse MonitoringBuffer(2) > 250) Then

                                LockRXD = False
                                CanDetect_MCU_Server = True
                                State_Standard = 2
                                ByteCounter_Reading = 0

                                Return Result.CONTINUE_EXE
                            End If

                        End If

                    Next i

                    ' Eight-byte replies with any configured write code, and below those of
                    ' functions 6 and 16, belong to other exchanges and are skipped.
                    For i As Integer = 0 To PC_Slave_UserDefinedWrite_FC.Length - 1

                        If MonitoringBuffer(1) = CByte(PC_Slave_UserDefinedWrite_FC(i)) AndAlso ByteCounter_Reading = 8 Then

                            LockRXD = False
                            CanDetect_MCU_Server = True
                            State_Standard = 2
                            ByteCounter_Reading = 0


                            Return Result.CONTINUE_EXE
                        End If
                    Next i

                    If MonitoringBuffer(1) = 6 AndAlso ByteCounter_Reading = 8 Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0

                        Return Result.CONTINUE_EXE
                    End If
                    If MonitoringBuffer(1) = 16 AndAlso ByteCounter_Reading = 8 Then

                        LockRXD = False
                        CanDetect_MCU_Server = True
                        State_Standard = 2
                        ByteCounter_Reading = 0

                        Return Result.CONTINUE_EXE
                    End If

                End While

                ' Reached when no bytes are waiting. 2.8 s of silence since the last byte ends the
                ' call.
                If (Now.Ticks - System_Time) > 28000000L Then
                    State_Standard = 0
                    ByteCounter_Reading = 0

                    LockRXD = False
                    Return Result.RESPONSE_TIMEOUT

                End If
        End Select

        Return Result.CONTINUE_EXE
    End Function
    ''' <summary>
    ''' Blocks by calling WriteMultipleRegisters in a tight loop with no pause until it gets a final
    ''' result. It spins while another request holds LockTXD, and then for up to the 0.3 s drain
    ''' limit.
    ''' </summary>
    Public Function WriteMultipleRegisters_Sync(ByVal address As UInt16, ByVal quantity As UInt16, ByVal registers As Int16()) As Result

        Dim returnV As Result = Result.CONTINUE_EXE

        While returnV = Result.CONTINUE_EXE
            returnV = WriteMultipleRegisters(address, quantity, registers)

        End While
        Return returnV
    End Function

    ''' <summary>
    ''' Same busy loop around WriteUserDefinedRegisters. It returns DEVICE_BUSY at once while
    ''' streaming; otherwise it waits until the echo arrives or 2.8 s pass without a byte.
    ''' </summary>
    Public Function WriteUserDefinedRegisters_Sync(ByVal fc As Byte, ByVal address As UInt16, ByVal quantity As UInt16, ByVal registers As Short()) As Result

        Dim returnV As Result = Result.CONTINUE_EXE

        While returnV = Result.CONTINUE_EXE
            returnV = WriteUserDefinedRegisters(fc, address, quantity, registers)

        End While
        Return returnV
    End Function

    ''' <summary>
    ''' Same busy loop around ReadUserDefinedRegisters; registers is filled only when SUCCESS comes
    ''' back.
    ''' </summary>
    Public Function ReadUserDefinedRegisters_Sync(ByVal fc As Byte,
                                   ByVal address As UInt16,
                                    ByVal quantity As UInt16,
                                    ByVal registers As Short()) As Result

        Dim returnV As Result = Result.CONTINUE_EXE

        While returnV = Result.CONTINUE_EXE
            returnV = ReadUserDefinedRegisters(fc, address, quantity, registers)

        End While
        Return returnV
    End Function

    ''' <summary>
    ''' Tells whether an &amp;HFF05 control write has completed since the last clearReset.
    ''' </summary>
    Public Function getReset() As Boolean
        Return Reset
    End Function

    ''' <summary>
    ''' Only this method lowers the flag; nothing else in the class clears Reset.
    ''' </summary>
    Public Sub clearReset()
        Reset = False
    End Sub

    ''' <summary>
    ''' Compares the argument with a fixed string using String.Equals, which is ordinal and
    ''' case-sensitive, stores the outcome in LicenseOK and returns the same value.
    ''' </summary>
    Public Function LicenseKey(ByVal LicenKey As String) As Boolean
        If LicenKey.Equals("0123456789abcdefg") Then
            LicenseOK = True
            Return True
        End If

        LicenseOK = False
        Return False
    End Function

End Class
