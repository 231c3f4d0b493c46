' Copies one device's locally built inputs, COM error flag and protocol-specific receive and
' transmit tables into global arrays indexed by device number. It also writes marker values into
' those global frame tables, and recolors diagram shapes by run state. putLocal2Global fills slot
' i from arrays the caller owns. clearAllGlobalReg resets every device's slot, while
' clearTransmit_g resets only the transmit rows of one device. ConFigDevice.Protocol chooses the
' tables: 0 selects raw CAN, 1 selects J1939 and 2 selects CANOpen. Receive row counts come from
' RxCANID_order(i), while transmit tables always use 30 rows.
Imports CANSimulator.CANFunc
Imports Dataweb.NShape

Partial Public Class frmPCUtility
    Inherits Form

    '**********All Public Global Register**********
    '**********************************************
    Private Sub putLocal2Global(ByVal i As Integer, ByRef RxCANFrame()() As UInteger, ByRef TxCANFrame()() As UInteger, _
        ByRef RxJ1939()() As Byte, ByRef TxJ1939()() As UShort, _
        ByRef RxCANOpen()() As Byte, ByRef TxCANOpen()() As Byte, _
        ByRef AnalogInput() As Single, ByRef DigitalInput() As Boolean, _
        ByRef FaultInput() As Boolean, ByRef WarningInput() As Boolean, ByRef COMErr As Boolean)

        '**********Put Analog Input Value to Global Register**********
        Dim a As Integer
        ' The loop bound comes from ConFigDevice, not from the local array, so AnalogInput must
        ' hold at least AnalogInputQty entries. A quantity of zero or less copies nothing and
        ' leaves the previous global values for device i in place.
        If ConFigDevice.AnalogInputQty > 0 Then
            For a = 0 To ConFigDevice.AnalogInputQty - 1
                AnalogInput_g(i, a) = AnalogInput(a)
            Next
        End If
        '**************************************************************

        '**********Put Digital Input Value to Global Register**********
        Dim b As Integer
        ' Same rule as the analog copy: DigitalInput must hold at least DinQty entries.
        If ConFigDevice.DinQty > 0 Then
            For b = 0 To ConFigDevice.DinQty - 1
                DigitalInput_g(i, b) = DigitalInput(b)
            Next
        End If
        '**************************************************************

        '**********Put Fault Input Value to Global Register************
        Dim c As Integer
        ' FaultInput must hold at least FaultQty entries; the global row keeps stale values beyond
        ' that count.
        If ConFigDevice.FaultQty > 0 Then
            For c = 0 To ConFigDevice.FaultQty - 1
                FaultInput_g(i, c) = FaultInput(c)
            Next
        End If
        '**************************************************************

        '**********Put Warning Input Value to Global Register*********
        Dim d As Integer
        ' WarningInput must hold at least WarningQty entries.
        If ConFigDevice.WarningQty > 0 Then
            For d = 0 To ConFigDevice.WarningQty - 1
                WarningInput_g(i, d) = WarningInput(d)
            Next
        End If
        '**************************************************************

        '**********Put COM Error Flag to Global Register***************
        ComErr_g(i) = COMErr
        '**************************************************************

        '**********Put Receive Value to Global Register****************
        Dim j, k As Integer
        ' Protocol 0 copies 66 UInteger words (indices 0 to 65) per receive row. The row count is
        ' the first dimension of RxCANID_order(i), so 4 configured receive IDs copy rows 0 to 3. A
        ' protocol value other than 0, 1 or 2 copies no frames, but the inputs and COM flag above
        ' are still stored.
        If ConFigDevice.Protocol = 0 Then
            For j = 0 To RxCANID_order(i).GetLength(0) - 1
                For k = 0 To 65
                    RxCANFrame_g(i)(j)(k) = RxCANFrame(j)(k)
                Next
            Next
            ' Transmit rows are copied element by element into the existing global rows, so the
            ' global table never shares row objects with the caller's arrays. This always covers
            ' 30 rows of 66 words.
            For j = 0 To 29
                TxCANFrame_g(i)(j)(0) = TxCANFrame(j)(0)
                TxCANFrame_g(i)(j)(1) = TxCANFrame(j)(1)
                TxCANFrame_g(i)(j)(2) = TxCANFrame(j)(2)
                TxCANFrame_g(i)(j)(3) = TxCANFrame(j)(3)
                TxCANFrame_g(i)(j)(4) = TxCANFrame(j)(4)
                TxCANFrame_g(i)(j)(5) = TxCANFrame(j)(5)
                TxCANFrame_g(i)(j)(6) = TxCANFrame(j)(6)
                TxCANFrame_g(i)(j)(7) = TxCANFrame(j)(7)
                TxCANFrame_g(i)(j)(8) = TxCANFrame(j)(8)
                TxCANFrame_g(i)(j)(9) = TxCANFrame(j)(9)
                TxCANFrame_g(i)(j)(10) = TxCANFrame(j)(10)
                TxCANFrame_g(i)(j)(11) = TxCANFrame(j)(11)
                TxCANFrame_g(i)(j)(12) = TxCANFrame(j)(12)
                TxCANFrame_g(i)(j)(13) = TxCANFrame(j)(13)
                TxCANFrame_g(i)(j)(14) = TxCANFrame(j)(14)
                TxCANFrame_g(i)(j)(15) = TxCANFrame(j)(15)
                TxCANFrame_g(i)(j)(16) = TxCANFrame(j)(16)
                TxCANFrame_g(i)(j)(17) = TxCANFrame(j)(17)
                TxCANFrame_g(i)(j)(18) = TxCANFrame(j)(18)
                TxCANFrame_g(i)(j)(19) = TxCANFrame(j)(19)
                TxCANFrame_g(i)(j)(20) = TxCANFrame(j)(20)
                TxCANFrame_g(i)(j)(21) = TxCANFrame(j)(21)
                TxCANFrame_g(i)(j)(22) = TxCANFrame(j)(22)
                TxCANFrame_g(i)(j)(23) = TxCANFrame(j)(23)
                TxCANFrame_g(i)(j)(24) = TxCANFrame(j)(24)
                TxCANFrame_g(i)(j)(25) = TxCANFrame(j)(25)
                TxCANFrame_g(i)(j)(26) = TxCANFrame(j)(26)
                TxCANFrame_g(i)(j)(27) = TxCANFrame(j)(27)
                TxCANFrame_g(i)(j)(28) = TxCANFrame(j)(28)
                TxCANFrame_g(i)(j)(29) = TxCANFrame(j)(29)
                TxCANFrame_g(i)(j)(30) = TxCANFrame(j)(30)
                TxCANFrame_g(i)(j)(31) = TxCANFrame(j)(31)
                TxCANFrame_g(i)(j)(32) = TxCANFrame(j)(32)
                TxCANFrame_g(i)(j)(33) = TxCANFrame(j)(33)
                TxCANFrame_g(i)(j)(34) = TxCANFrame(j)(34)
                TxCANFrame_g(i)(j)(35) = TxCANFrame(j)(35)
                TxCANFrame_g(i)(j)(36) = TxCANFrame(j)(36)
                TxCANFrame_g(i)(j)(37) = TxCANFrame(j)(37)
                TxCANFrame_g(i)(j)(38) = TxCANFrame(j)(38)
                TxCANFrame_g(i)(j)(39) = TxCANFrame(j)(39)
                TxCANFrame_g(i)(j)(40) = TxCANFrame(j)(40)
                TxCANFrame_g(i)(j)(41) = TxCANFrame(j)(41)
                TxCANFrame_g(i)(j)(42) = TxCANFrame(j)(42)
                TxCANFrame_g(i)(j)(43) = TxCANFrame(j)(43)
                TxCANFrame_g(i)(j)(44) = TxCANFrame(j)(44)
                TxCANFrame_g(i)(j)(45) = TxCANFrame(j)(45)
                TxCANFrame_g(i)(j)(46) = TxCANFrame(j)(46)
                TxCANFrame_g(i)(j)(47) = TxCANFrame(j)(47)
                TxCANFrame_g(i)(j)(48) = TxCANFrame(j)(48)
                TxCANFrame_g(i)(j)(49) = TxCANFrame(j)(49)
                TxCANFrame_g(i)(j)(50) = TxCANFrame(j)(50)
                TxCANFrame_g(i)(j)(51) = TxCANFrame(j)(51)
                TxCANFrame_g(i)(j)(52) = TxCANFrame(j)(52)
                TxCANFrame_g(i)(j)(53) = TxCANFrame(j)(53)
                TxCANFrame_g(i)(j)(54) = TxCANFrame(j)(54)
                TxCANFrame_g(i)(j)(55) = TxCANFrame(j)(55)
                TxCANFrame_g(i)(j)(56) = TxCANFrame(j)(56)
                TxCANFrame_g(i)(j)(57) = TxCANFrame(j)(57)
                TxCANFrame_g(i)(j)(58) = TxCANFrame(j)(58)
                TxCANFrame_g(i)(j)(59) = TxCANFrame(j)(59)
                TxCANFrame_g(i)(j)(60) = TxCANFrame(j)(60)
                TxCANFrame_g(i)(j)(61) = TxCANFrame(j)(61)
                TxCANFrame_g(i)(j)(62) = TxCANFrame(j)(62)
                TxCANFrame_g(i)(j)(63) = TxCANFrame(j)(63)
                TxCANFrame_g(i)(j)(64) = TxCANFrame(j)(64)
                TxCANFrame_g(i)(j)(65) = TxCANFrame(j)(65)
            Next
        ElseIf ConFigDevice.Protocol = 1 Then
            ' Each J1939 receive row carries 10 bytes.
            For j = 0 To RxCANID_order(i).GetLength(0) - 1
                RxJ1939_g(i)(j)(0) = RxJ1939(j)(0)
                RxJ1939_g(i)(j)(1) = RxJ1939(j)(1)
                RxJ1939_g(i)(j)(2) = RxJ1939(j)(2)
                RxJ1939_g(i)(j)(3) = RxJ1939(j)(3)
                RxJ1939_g(i)(j)(4) = RxJ1939(j)(4)
                RxJ1939_g(i)(j)(5) = RxJ1939(j)(5)
                RxJ1939_g(i)(j)(6) = RxJ1939(j)(6)
                RxJ1939_g(i)(j)(7) = RxJ1939(j)(7)
                RxJ1939_g(i)(j)(8) = RxJ1939(j)(8)
                RxJ1939_g(i)(j)(9) = RxJ1939(j)(9)
            Next
            ' Each J1939 transmit row carries 12 UShort values across the fixed 30 rows.
            For j = 0 To 29
                TxJ1939_g(i)(j)(0) = TxJ1939(j)(0)
                TxJ1939_g(i)(j)(1) = TxJ1939(j)(1)
                TxJ1939_g(i)(j)(2) = TxJ1939(j)(2)
                TxJ1939_g(i)(j)(3) = TxJ1939(j)(3)
                TxJ1939_g(i)(j)(4) = TxJ1939(j)(4)
                TxJ1939_g(i)(j)(5) = TxJ1939(j)(5)
                TxJ1939_g(i)(j)(6) = TxJ1939(j)(6)
                TxJ1939_g(i)(j)(7) = TxJ1939(j)(7)
                TxJ1939_g(i)(j)(8) = TxJ1939(j)(8)
                TxJ1939_g(i)(j)(9) = TxJ1939(j)(9)
                TxJ1939_g(i)(j)(10) = TxJ1939(j)(10)
                TxJ1939_g(i)(j)(11) = TxJ1939(j)(11)
            Next
        ElseIf ConFigDevice.Protocol = 2 Then
            ' Each CANOpen receive row carries 9 bytes, and each transmit row below carries 11
            ' bytes.
            For j = 0 To RxCANID_order(i).GetLength(0) - 1
                RxCANOpen_g(i)(j)(0) = RxCANOpen(j)(0)
                RxCANOpen_g(i)(j)(1) = RxCANOpen(j)(1)
                RxCANOpen_g(i)(j)(2) = RxCANOpen(j)(2)
                RxCANOpen_g(i)(j)(3) = RxCANOpen(j)(3)
                RxCANOpen_g(i)(j)(4) = RxCANOpen(j)(4)
                RxCANOpen_g(i)(j)(5) = RxCANOpen(j)(5)
                RxCANOpen_g(i)(j)(6) = RxCANOpen(j)(6)
                RxCANOpen_g(i)(j)(7) = RxCANOpen(j)(7)
                RxCANOpen_g(i)(j)(8) = RxCANOpen(j)(8)
            Next
            For j = 0 To 29
                TxCANOpen_g(i)(j)(0) = TxCANOpen(j)(0)
                TxCANOpen_g(i)(j)(1) = TxCANOpen(j)(1)
                TxCANOpen_g(i)(j)(2) = TxCANOpen(j)(2)
                TxCANOpen_g(i)(j)(3) = TxCANOpen(j)(3)
                TxCANOpen_g(i)(j)(4) = TxCANOpen(j)(4)
                TxCANOpen_g(i)(j)(5) = TxCANOpen(j)(5)
                TxCANOpen_g(i)(j)(6) = TxCANOpen(j)(6)
                TxCANOpen_g(i)(j)(7) = TxCANOpen(j)(7)
                TxCANOpen_g(i)(j)(8) = TxCANOpen(j)(8)
                TxCANOpen_g(i)(j)(9) = TxCANOpen(j)(9)
                TxCANOpen_g(i)(j)(10) = TxCANOpen(j)(10)
            Next
        End If
        '**************************************************************

    End Sub
    ''' <summary>
    ''' For every device, writes a marker into one element of each row instead of zeroing whole
    ''' rows. Raw CAN word 0 gets &amp;H80000000UI, J1939 receive element 1 gets &amp;H80 and
    ''' CANOpen receive element 0 gets &amp;H80. All three protocols' tables are written whatever
    ''' Protocol is, so each must be allocated per device. Input arrays are left untouched.
    ''' </summary>
    Private Sub clearAllGlobalReg()
        Dim i, a, j, k As Integer

        For i = 0 To ConFigDevice.DeviceQty - 1
            a = RxCANID_order(i).GetLength(0)
            For j = 0 To a - 1
                RxCANFrame_g(i)(j)(0) = &H80000000UI
                ' Word 1 of the raw receive rows is zeroed only when protocol 0 is active.
                If ConFigDevice.Protocol = 0 Then RxCANFrame_g(i)(j)(1) = 0
                ' These rows must exist for every receive ID even when another protocol is active,
                ' or this write fails.
                RxJ1939_g(i)(j)(1) = &H80
                RxCANOpen_g(i)(j)(0) = &H80
            Next
            ' The COM error flag is reset here.
            ComErr_g(i) = False

            ' Transmit markers sit in different positions from receive markers: word 0 for raw
            ' CAN, element 3 for J1939 and element 2 for CANOpen.
            For k = 0 To 29
                TxCANFrame_g(i)(k)(0) = &H80000000UI
                TxJ1939_g(i)(k)(3) = &H80
                TxCANOpen_g(i)(k)(2) = &H80
            Next
        Next
    End Sub
    ''' <summary>
    ''' Does the same as the transmit part of clearAllGlobalReg, but for device i only, leaving its
    ''' receive rows and COM flag unchanged.
    ''' </summary>
    Private Sub clearTransmit_g(ByVal i As Integer)
        Dim j As Integer
        For j = 0 To 29
            TxCANFrame_g(i)(j)(0) = &H80000000UI
            TxJ1939_g(i)(j)(3) = &H80
            TxCANOpen_g(i)(j)(2) = &H80
        Next
    End Sub

    ''' <summary>
    ''' Sets the fill of a diagram shape from its type text and template name. A Nothing shape
    ''' returns unchanged, and so does a circular arc.
    ''' </summary>
    Private Sub changeShapeColor(ByVal myShape As Shape, ByVal Run As Boolean)
        If myShape Is Nothing Then Exit Sub
        ' Arcs are rejected before the cast below, which requires the shape to implement
        ' IPlanarShape.
        If myShape.ToString.Equals("GeneralShapes.CircularArc") Then Exit Sub
        Dim myIPlanarShape As IPlanarShape = CType(myShape, IPlanarShape)
        ' When not running, every remaining shape turns black, including text and labels.
        If Run = False Then
            myIPlanarShape.FillStyle = ProjectNShape.Design.FillStyles.Black
        Else
            ' When running, text and label shapes keep their current fill.
            If myShape.ToString.Equals("GeneralShapes.Text") Then Exit Sub
            If myShape.ToString.Equals("GeneralShapes.Label") Then Exit Sub
            ' Template names are compared with case-sensitive equality, so "Fault" turns red,
            ' "Warn" turns yellow, and any other name, such as "fault", turns green.
            If myShape.Template.ToString.Equals("Fault") Then
                myIPlanarShape.FillStyle = ProjectNShape.Design.FillStyles.Red
            ElseIf myShape.Template.ToString.Equals("Warn") Then
                myIPlanarShape.FillStyle = ProjectNShape.Design.FillStyles.Yellow
            Else
                myIPlanarShape.FillStyle = ProjectNShape.Design.FillStyles.Green
            End If
        End If
    End Sub
End Class
