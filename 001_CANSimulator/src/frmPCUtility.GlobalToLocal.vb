' Links each device's diagram and the form's shared per-device CAN buffers. Four helpers scan
' frmDevice(deviceNo).DisplayNshape.Diagram.Shapes by template text. Each one either returns the
' first match's index or reports whether two or more match.
' getRxJ1939_g_RxCANOpen_g_From_RxCANFrame_g turns raw received rows in RxCANFrame_g into J1939 or
' CANOpen rows. putTxJ1939_g_TxCANOpen_g_Into_TxCANFrame_g packs transmit rows the other way into
' TxCANFrame_g. Global2SubArgument_new copies one device's slice of these globals into caller
' arrays, so its protocol rows are only as current as the last receive conversion, and
' ConFigDevice.Protocol (0, 1 or 2) picks the frame branch throughout.
Imports System.Runtime.InteropServices
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.IO.Ports
Imports System.Drawing.Printing
Imports System.Globalization.CultureInfo
Imports Dataweb
Imports Dataweb.NShape
Imports Dataweb.NShape.Controllers
Imports Dataweb.NShape.Advanced
Imports Dataweb.NShape.General
Imports Dataweb.NShape.WinFormsUI
Imports Dataweb.Utilities
Imports System.Data.OleDb
Imports System.Data.Common
Imports System.Xml.XPath
Imports System.Xml.Serialization

Partial Public Class frmPCUtility
    Inherits System.Windows.Forms.Form

#Region "STRUCTURE DEFINITIONS"


#End Region


#Region "Monitoring Information from Device"
    ''' <summary>
    ''' Returns True as soon as a second shape whose template text is "Fault" is found. count is a
    ''' seen-one flag, not a tally, so one match or none gives False. A diagram with no Shapes
    ''' collection also gives False.
    ''' </summary>
    Private Function existMoreFaultState(ByVal deviceNo As Integer) As Boolean
        Dim count As Boolean = False
        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return False
        End If
        Dim i As Integer
        Dim shape1 As Shape
        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            shape1 = frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.ElementAt(i)
            If shape1.Template.ToString.Equals("Fault") = True Then
                If count Then
                    Return True
                End If
                count = True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Same two-match test as existMoreFaultState, but for templates named "Warn". For example,
    ''' shapes Warn, Fault, Warn return True at the third shape.
    ''' </summary>
    Private Function existMoreWarningState(ByVal deviceNo As Integer) As Boolean
        Dim count As Boolean = False
        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return False
        End If
        Dim i As Integer
        Dim shape1 As Shape
        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            shape1 = frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.ElementAt(i)
            If shape1.Template.ToString.Equals("Warn") = True Then
                If count Then
                    Return True
                End If
                count = True
            End If
        Next
        Return False
    End Function
    ''' <summary>
    ''' Gives the position, in Shapes order, of the first "Fault" shape. It returns -1 when there is
    ''' none or when Shapes is Nothing. For example, Warn, Fault, Fault yields 1.
    ''' </summary>
    Private Function existFaultState(ByVal deviceNo As Integer) As Integer
        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return -1
        End If
        Dim i As Integer
        Dim shape1 As Shape
        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            shape1 = frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.ElementAt(i)
            If shape1.Template.ToString.Equals("Fault") = True Then
                Return i
            End If
        Next
        Return -1
    End Function
    ''' <summary>
    ''' Public counterpart of existFaultState for "Warn" templates, with the same -1 result for no
    ''' match or no Shapes collection.
    ''' </summary>
    Public Function existWarningState(ByVal deviceNo As Integer) As Integer
        If frmDevice(deviceNo).DisplayNshape.Diagram.Shapes Is Nothing Then
            Return -1
        End If
        Dim i As Integer
        Dim shape1 As Shape
        For i = 0 To frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.Count - 1
            shape1 = frmDevice(deviceNo).DisplayNshape.Diagram.Shapes.ElementAt(i)
            If shape1.Template.ToString.Equals("Warn") = True Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Copies device i's slice of the global buffers into the caller's arrays element by element.
    ''' The arrays themselves are never reassigned, so the caller must have allocated them at least
    ''' as large as the ranges below, or indexing throws. Only the frame arrays of the protocol set
    ''' in ConFigDevice.Protocol are filled. The other protocols' arrays, and all frame arrays for
    ''' any other protocol value, are left untouched.
    ''' </summary>
    Private Sub Global2SubArgument_new(ByVal i As Integer, _
                                       ByRef RxCANFrame As UInteger()(), _
                                       ByRef TxCANFrame As UInteger()(), _
                                       ByRef RxJ1939 As Byte()(), _
                                       ByRef TxJ1939 As UShort()(), _
                                       ByRef RxCANOpen As Byte()(), _
                                       ByRef TxCANOpen As Byte()(), _
                                       ByRef AnalogInput() As Single, _
                                       ByRef DigitalInput() As Boolean, _
                                       ByRef FaultInput() As Boolean, _
                                       ByRef WarningInput() As Boolean, _
                                        ByRef COMErr As Boolean)

        Dim ii, jj, ll, kk As Integer

        ' The quantities come from ConFigDevice and are the same for every device index i. A
        ' quantity of zero skips its block.
        If ConFigDevice.AnalogInputQty > 0 Then
            For ii = 0 To ConFigDevice.AnalogInputQty - 1
                AnalogInput(ii) = AnalogInput_g(i, ii)
            Next
        End If
        If (ConFigDevice.DinQty > 0) Then
            For jj = 0 To ConFigDevice.DinQty - 1
                DigitalInput(jj) = DigitalInput_g(i, jj)
            Next
        End If
        If (ConFigDevice.FaultQty > 0) Then
            For kk = 0 To ConFigDevice.FaultQty - 1
                FaultInput(kk) = FaultInput_g(i, kk)
            Next
        End If
        If (ConFigDevice.WarningQty > 0) Then
            For ll = 0 To ConFigDevice.WarningQty - 1
                WarningInput(ll) = WarningInput_g(i, ll)
            Next
        End If

        ' COMErr is the only scalar returned; it mirrors ComErr_g(i).
        COMErr = ComErr_g(i)

        Dim ind1, ind2 As Integer

        If ConFigDevice.Protocol = 0 Then

            ' There is one receive row per entry in RxCANID_order(i). The upper bound is 16*4+1 =
            ' 65, so 66 elements (0 to 65) are copied per row.
            For ind1 = 0 To RxCANID_order(i).GetLength(0) - 1
                For ind2 = 0 To (16 * 4 + 1) '32 frame *how many bit, last 2 byte for ext id
                    RxCANFrame(ind1)(ind2) = RxCANFrame_g(i)(ind1)(ind2)
                Next
            Next

            ' The transmit side always has 30 rows. Each row's 66 elements (0 to 65) are copied
            ' explicitly, the same width as the receive rows.
            For ind1 = 0 To (30 - 1)
                TxCANFrame(ind1)(0) = TxCANFrame_g(i)(ind1)(0)
                TxCANFrame(ind1)(1) = TxCANFrame_g(i)(ind1)(1)
                TxCANFrame(ind1)(2) = TxCANFrame_g(i)(ind1)(2)
                TxCANFrame(ind1)(3) = TxCANFrame_g(i)(ind1)(3)
                TxCANFrame(ind1)(4) = TxCANFrame_g(i)(ind1)(4)
                TxCANFrame(ind1)(5) = TxCANFrame_g(i)(ind1)(5)
                TxCANFrame(ind1)(6) = TxCANFrame_g(i)(ind1)(6)
                TxCANFrame(ind1)(7) = TxCANFrame_g(i)(ind1)(7)
                TxCANFrame(ind1)(8) = TxCANFrame_g(i)(ind1)(8)
                TxCANFrame(ind1)(9) = TxCANFrame_g(i)(ind1)(9)
                TxCANFrame(ind1)(10) = TxCANFrame_g(i)(ind1)(10)
                TxCANFrame(ind1)(11) = TxCANFrame_g(i)(ind1)(11)
                TxCANFrame(ind1)(12) = TxCANFrame_g(i)(ind1)(12)
                TxCANFrame(ind1)(13) = TxCANFrame_g(i)(ind1)(13)
                TxCANFrame(ind1)(14) = TxCANFrame_g(i)(ind1)(14)
                TxCANFrame(ind1)(15) = TxCANFrame_g(i)(ind1)(15)
                TxCANFrame(ind1)(16) = TxCANFrame_g(i)(ind1)(16)
                TxCANFrame(ind1)(17) = TxCANFrame_g(i)(ind1)(17)
                TxCANFrame(ind1)(18) = TxCANFrame_g(i)(ind1)(18)
                TxCANFrame(ind1)(19) = TxCANFrame_g(i)(ind1)(19)
                TxCANFrame(ind1)(20) = TxCANFrame_g(i)(ind1)(20)
                TxCANFrame(ind1)(21) = TxCANFrame_g(i)(ind1)(21)
                TxCANFrame(ind1)(22) = TxCANFrame_g(i)(ind1)(22)
                TxCANFrame(ind1)(23) = TxCANFrame_g(i)(ind1)(23)
                TxCANFrame(ind1)(24) = TxCANFrame_g(i)(ind1)(24)
                TxCANFrame(ind1)(25) = TxCANFrame_g(i)(ind1)(25)
                TxCANFrame(ind1)(26) = TxCANFrame_g(i)(ind1)(26)
                TxCANFrame(ind1)(27) = TxCANFrame_g(i)(ind1)(27)
                TxCANFrame(ind1)(28) = TxCANFrame_g(i)(ind1)(28)
                TxCANFrame(ind1)(29) = TxCANFrame_g(i)(ind1)(29)
                TxCANFrame(ind1)(30) = TxCANFrame_g(i)(ind1)(30)
                TxCANFrame(ind1)(31) = TxCANFrame_g(i)(ind1)(31)
                TxCANFrame(ind1)(32) = TxCANFrame_g(i)(ind1)(32)
                TxCANFrame(ind1)(33) = TxCANFrame_g(i)(ind1)(33)
                TxCANFrame(ind1)(34) = TxCANFrame_g(i)(ind1)(34)
                TxCANFrame(ind1)(35) = TxCANFrame_g(i)(ind1)(35)
                TxCANFrame(ind1)(36) = TxCANFrame_g(i)(ind1)(36)
                TxCANFrame(ind1)(37) = TxCANFrame_g(i)(ind1)(37)
                TxCANFrame(ind1)(38) = TxCANFrame_g(i)(ind1)(38)
                TxCANFrame(ind1)(39) = TxCANFrame_g(i)(ind1)(39)
                TxCANFrame(ind1)(40) = TxCANFrame_g(i)(ind1)(40)
                TxCANFrame(ind1)(41) = TxCANFrame_g(i)(ind1)(41)
                TxCANFrame(ind1)(42) = TxCANFrame_g(i)(ind1)(42)
                TxCANFrame(ind1)(43) = TxCANFrame_g(i)(ind1)(43)
                TxCANFrame(ind1)(44) = TxCANFrame_g(i)(ind1)(44)
                TxCANFrame(ind1)(45) = TxCANFrame_g(i)(ind1)(45)
                TxCANFrame(ind1)(46) = TxCANFrame_g(i)(ind1)(46)
                TxCANFrame(ind1)(47) = TxCANFrame_g(i)(ind1)(47)
                TxCANFrame(ind1)(48) = TxCANFrame_g(i)(ind1)(48)
                TxCANFrame(ind1)(49) = TxCANFrame_g(i)(ind1)(49)
                TxCANFrame(ind1)(50) = TxCANFrame_g(i)(ind1)(50)
                TxCANFrame(ind1)(51) = TxCANFrame_g(i)(ind1)(51)
                TxCANFrame(ind1)(52) = TxCANFrame_g(i)(ind1)(52)
                TxCANFrame(ind1)(53) = TxCANFrame_g(i)(ind1)(53)
                TxCANFrame(ind1)(54) = TxCANFrame_g(i)(ind1)(54)
                TxCANFrame(ind1)(55) = TxCANFrame_g(i)(ind1)(55)
                TxCANFrame(ind1)(56) = TxCANFrame_g(i)(ind1)(56)
                TxCANFrame(ind1)(57) = TxCANFrame_g(i)(ind1)(57)
                TxCANFrame(ind1)(58) = TxCANFrame_g(i)(ind1)(58)
                TxCANFrame(ind1)(59) = TxCANFrame_g(i)(ind1)(59)
                TxCANFrame(ind1)(60) = TxCANFrame_g(i)(ind1)(60)
                TxCANFrame(ind1)(61) = TxCANFrame_g(i)(ind1)(61)
                TxCANFrame(ind1)(62) = TxCANFrame_g(i)(ind1)(62)
                TxCANFrame(ind1)(63) = TxCANFrame_g(i)(ind1)(63)
                TxCANFrame(ind1)(64) = TxCANFrame_g(i)(ind1)(64)
                TxCANFrame(ind1)(65) = TxCANFrame_g(i)(ind1)(65)
            Next

        ElseIf ConFigDevice.Protocol = 1 Then

            ' J1939 receive rows are 10 elements wide (0 to 9), the layout filled by
            ' getRxJ1939_g_RxCANOpen_g_From_RxCANFrame_g.
            For ind1 = 0 To RxCANID_order(i).GetLength(0) - 1
                For ind2 = 0 To 9
                    RxJ1939(ind1)(ind2) = RxJ1939_g(i)(ind1)(ind2)
                Next
            Next

            ' J1939 transmit rows are 12 elements (0 to 11), the layout read by
            ' putTxJ1939_g_TxCANOpen_g_Into_TxCANFrame_g.
            For ind1 = 0 To (30 - 1)
                TxJ1939(ind1)(0) = TxJ1939_g(i)(ind1)(0)
                TxJ1939(ind1)(1) = TxJ1939_g(i)(ind1)(1)
                TxJ1939(ind1)(2) = TxJ1939_g(i)(ind1)(2)
                TxJ1939(ind1)(3) = TxJ1939_g(i)(ind1)(3)
                TxJ1939(ind1)(4) = TxJ1939_g(i)(ind1)(4)
                TxJ1939(ind1)(5) = TxJ1939_g(i)(ind1)(5)
                TxJ1939(ind1)(6) = TxJ1939_g(i)(ind1)(6)
                TxJ1939(ind1)(7) = TxJ1939_g(i)(ind1)(7)
                TxJ1939(ind1)(8) = TxJ1939_g(i)(ind1)(8)
                TxJ1939(ind1)(9) = TxJ1939_g(i)(ind1)(9)
                TxJ1939(ind1)(10) = TxJ1939_g(i)(ind1)(10)
                TxJ1939(ind1)(11) = TxJ1939_g(i)(ind1)(11)
            Next

        ElseIf ConFigDevice.Protocol = 2 Then

            ' CANOpen receive rows hold 9 elements (0 to 8) and transmit rows hold 11 (0 to 10),
            ' matching the two conversion routines below.
            For ind1 = 0 To RxCANID_order(i).GetLength(0) - 1
                For ind2 = 0 To 8
                    RxCANOpen(ind1)(ind2) = RxCANOpen_g(i)(ind1)(ind2)
                Next
            Next
            For ind1 = 0 To (30 - 1)
                TxCANOpen(ind1)(0) = TxCANOpen_g(i)(ind1)(0)
                TxCANOpen(ind1)(1) = TxCANOpen_g(i)(ind1)(1)
                TxCANOpen(ind1)(2) = TxCANOpen_g(i)(ind1)(2)
                TxCANOpen(ind1)(3) = TxCANOpen_g(i)(ind1)(3)
                TxCANOpen(ind1)(4) = TxCANOpen_g(i)(ind1)(4)
                TxCANOpen(ind1)(5) = TxCANOpen_g(i)(ind1)(5)
                TxCANOpen(ind1)(6) = TxCANOpen_g(i)(ind1)(6)
                TxCANOpen(ind1)(7) = TxCANOpen_g(i)(ind1)(7)
                TxCANOpen(ind1)(8) = TxCANOpen_g(i)(ind1)(8)
                TxCANOpen(ind1)(9) = TxCANOpen_g(i)(ind1)(9)
                TxCANOpen(ind1)(10) = TxCANOpen_g(i)(ind1)(10)
            Next

        End If

    End Sub
    ''' <summary>
    ''' Rebuilds the protocol-specific receive rows of every device from the raw rows. A raw row
    ''' with bit 31 of element 0 set becomes the marker value 128 in the protocol row, and that
    ''' row's other elements keep what they held before. Protocol 0, or any value other than 1 or 2,
    ''' does nothing here.
    ''' </summary>
    Private Sub getRxJ1939_g_RxCANOpen_g_From_RxCANFrame_g()
        Dim i, j, k, kk As Integer

        'J1939 VERSION
        If (ConFigDevice.Protocol = 1) Then
            For i = 0 To ConFigDevice.DeviceQty - 1
                For j = 0 To RxCANID_order(i).GetLength(0) - 1
                    ' In a marker row only element 1 is written. Element 1 ends as 128 both for
                    ' marker rows and for rows whose raw element 1 has bit 7 set, so a reader can
                    ' test element 1 for 128 before using the rest.
                    If ((RxCANFrame_g(i)(j)(0) And &H80000000UI) = &H80000000UI) Then
                        RxJ1939_g(i)(j)(1) = 128
                    Else
                        ' Element 0 keeps only the low byte of raw element 0; for example,
                        ' &H18FEF110 gives &H10.
                        RxJ1939_g(i)(j)(0) = RxCANFrame_g(i)(j)(0) And &HFF&
                        RxJ1939_g(i)(j)(1) = RxCANFrame_g(i)(j)(1) And &HFF
                        ' If bit 7 of element 1 is set, the value is forced to exactly 128 and its
                        ' low bits are dropped. For example, raw &H85 stores 128 and elements 2 to
                        ' 9 keep their previous values. Raw 8 stores 8 and copies the low bytes of
                        ' raw elements 2 to 9.
                        If (RxJ1939_g(i)(j)(1) And 128) = 128 Then
                            RxJ1939_g(i)(j)(1) = 128
                        Else
                            RxJ1939_g(i)(j)(2) = RxCANFrame_g(i)(j)(2) And &HFF
                            RxJ1939_g(i)(j)(3) = RxCANFrame_g(i)(j)(3) And &HFF
                            RxJ1939_g(i)(j)(4) = RxCANFrame_g(i)(j)(4) And &HFF
                            RxJ1939_g(i)(j)(5) = RxCANFrame_g(i)(j)(5) And &HFF
                            RxJ1939_g(i)(j)(6) = RxCANFrame_g(i)(j)(6) And &HFF
                            RxJ1939_g(i)(j)(7) = RxCANFrame_g(i)(j)(7) And &HFF
                            RxJ1939_g(i)(j)(8) = RxCANFrame_g(i)(j)(8) And &HFF
                            RxJ1939_g(i)(j)(9) = RxCANFrame_g(i)(j)(9) And &HFF
                        End If

                    End If
                Next
            Next
            'CANOpen VERSION
        ElseIf (ConFigDevice.Protocol = 2) Then
            For k = 0 To ConFigDevice.DeviceQty - 1
                For kk = 0 To RxCANID_order(k).GetLength(0) - 1
                    ' Same bit 31 marker test, but the CANOpen row signals it in element 0.
                    If (RxCANFrame_g(k)(kk)(0) And &H80000000UI) = &H80000000UI Then
                        RxCANOpen_g(k)(kk)(0) = 128
                    Else
                        ' Raw element 0 is not copied. Raw elements 1 to 9 shift down by one into
                        ' CANOpen elements 0 to 8, each cut to its low byte.
                        RxCANOpen_g(k)(kk)(0) = RxCANFrame_g(k)(kk)(1) And &HFF
                        RxCANOpen_g(k)(kk)(1) = RxCANFrame_g(k)(kk)(2) And &HFF
                        RxCANOpen_g(k)(kk)(2) = RxCANFrame_g(k)(kk)(3) And &HFF
                        RxCANOpen_g(k)(kk)(3) = RxCANFrame_g(k)(kk)(4) And &HFF
                        RxCANOpen_g(k)(kk)(4) = RxCANFrame_g(k)(kk)(5) And &HFF
                        RxCANOpen_g(k)(kk)(5) = RxCANFrame_g(k)(kk)(6) And &HFF
                        RxCANOpen_g(k)(kk)(6) = RxCANFrame_g(k)(kk)(7) And &HFF
                        RxCANOpen_g(k)(kk)(7) = RxCANFrame_g(k)(kk)(8) And &HFF
                        RxCANOpen_g(k)(kk)(8) = RxCANFrame_g(k)(kk)(9) And &HFF
                    End If
                Next
            Next

        End If

    End Sub

    ''' <summary>
    ''' Reverses the receive conversion, packing each device's 30 protocol transmit rows into raw
    ''' rows. Bit 7 of one element (3 for J1939, 2 for CANOpen) turns the raw row into a marker. In
    ''' a marker row, element 0 is just &amp;H80000000 and elements 1 to 9 keep their old values.
    ''' </summary>
    Private Sub putTxJ1939_g_TxCANOpen_g_Into_TxCANFrame_g()
        Dim i, j, k, kk As Integer

        'J1939 VERSION
        If ConFigDevice.Protocol = 1 Then
            For i = 0 To ConFigDevice.DeviceQty - 1
                For j = 0 To 30 - 1
                    If (TxJ1939_g(i)(j)(3) And &H80) <> 0 Then
                        TxCANFrame_g(i)(j)(0) = &H80000000UI
                    Else
                        ' Element 0 is assembled from three parts. TxJ1939 element 1 goes to bits
                        ' 24 and up, element 0 to bits 8 to 23, and J1939Addr(i) to bits 0 to 7.
                        ' The parts are combined by addition.
                        TxCANFrame_g(i)(j)(0) = TxJ1939_g(i)(j)(0)
                        ' If the high byte of element 0 is below &HF0, its low byte is replaced by
                        ' the low byte of element 2. At &HF0 and above, element 0 is kept whole.
                        If ((TxJ1939_g(i)(j)(0) >> 8) < &HF0&) Then
                            TxCANFrame_g(i)(j)(0) = TxCANFrame_g(i)(j)(0) And &HFF00&
                            TxCANFrame_g(i)(j)(0) = TxCANFrame_g(i)(j)(0) + (TxJ1939_g(i)(j)(2) And &HFF)
                        End If

                        ' Worked example with element 0 = &HEF00, element 2 = &H25, address &H10
                        ' and element 1 = &H18. &HEF is below &HF0, so the value becomes &HEF25,
                        ' shifts to &HEF2500, and adding &H10 gives &HEF2510. Adding &H18 shifted
                        ' by 24 gives &H18EF2510. With element 0 = &HFEF1 the value stays whole
                        ' and becomes &HFEF100 plus the address.
                        TxCANFrame_g(i)(j)(0) = (TxCANFrame_g(i)(j)(0) << 8) + ConFigDevice.J1939Addr(i)
                        TxCANFrame_g(i)(j)(0) = TxCANFrame_g(i)(j)(0) + (CUInt(TxJ1939_g(i)(j)(1)) << 24)

                        ' Raw element 1 takes only the low four bits of element 3. Elements 4 to
                        ' 11 then go into raw elements 2 to 9 without masking.
                        TxCANFrame_g(i)(j)(1) = TxJ1939_g(i)(j)(3) And &HF
                        TxCANFrame_g(i)(j)(2) = TxJ1939_g(i)(j)(4)
                        TxCANFrame_g(i)(j)(3) = TxJ1939_g(i)(j)(5)
                        TxCANFrame_g(i)(j)(4) = TxJ1939_g(i)(j)(6)
                        TxCANFrame_g(i)(j)(5) = TxJ1939_g(i)(j)(7)
                        TxCANFrame_g(i)(j)(6) = TxJ1939_g(i)(j)(8)
                        TxCANFrame_g(i)(j)(7) = TxJ1939_g(i)(j)(9)
                        TxCANFrame_g(i)(j)(8) = TxJ1939_g(i)(j)(10)
                        TxCANFrame_g(i)(j)(9) = TxJ1939_g(i)(j)(11)
                    End If
                Next
            Next
            'CANOpen VERSION
        ElseIf (ConFigDevice.Protocol = 2) Then
            For k = 0 To ConFigDevice.DeviceQty - 1
                For kk = 0 To 30 - 1
                    If (TxCANOpen_g(k)(kk)(2) And &H80) <> 0 Then
                        TxCANFrame_g(k)(kk)(0) = &H80000000UI
                    Else
                        ' Raw element 0 is the low nibble of element 0 shifted left by 7, plus
                        ' element 1 masked with PRE_OPERATION_CANOPEN. For example, an element 0
                        ' of 3 contributes &H180.
                        TxCANFrame_g(k)(kk)(0) = ((CUInt(TxCANOpen_g(k)(kk)(0) And &HF) << 7) + (TxCANOpen_g(k)(kk)(1) And frmPCUtility.PRE_OPERATION_CANOPEN))
                        ' The low nibble of element 2 goes to raw element 1, then elements 3 to 10
                        ' fill raw elements 2 to 9 unmasked.
                        TxCANFrame_g(k)(kk)(1) = TxCANOpen_g(k)(kk)(2) And &HF
                        TxCANFrame_g(k)(kk)(2) = TxCANOpen_g(k)(kk)(3)
                        TxCANFrame_g(k)(kk)(3) = TxCANOpen_g(k)(kk)(4)
                        TxCANFrame_g(k)(kk)(4) = TxCANOpen_g(k)(kk)(5)
                        TxCANFrame_g(k)(kk)(5) = TxCANOpen_g(k)(kk)(6)
                        TxCANFrame_g(k)(kk)(6) = TxCANOpen_g(k)(kk)(7)
                        TxCANFrame_g(k)(kk)(7) = TxCANOpen_g(k)(kk)(8)
                        TxCANFrame_g(k)(kk)(8) = TxCANOpen_g(k)(kk)(9)
                        TxCANFrame_g(k)(kk)(9) = TxCANOpen_g(k)(kk)(10)
                    End If
                Next
            Next

        End If

    End Sub

#End Region


End Class
