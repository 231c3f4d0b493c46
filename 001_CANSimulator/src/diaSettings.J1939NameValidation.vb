' Keeps four J1939 NAME editors in step, each shown both as eight hex byte boxes (txtDeviceName1_n
' to txtDeviceName8_n) and as decimal boxes or combo boxes for identity number, manufacturer code,
' ECU instance, function instance, function, vehicle system, vehicle system instance and industry
' group. When a byte box is validated, its bits are unpacked into the matching fields; when a
' field is validated or a combo selection changes, its bits are packed back into the byte boxes,
' masking out only the bits of the field being written so fields sharing a byte keep theirs.
' Validating handlers for the decimal fields reject out-of-range entries by cancelling the event,
' which holds focus on a yellow box, so the Validated packers only see values that fit their bit
' width. Each handler serves all four devices and picks the device by matching the sender's
' control name, so a renamed control matches no case and nothing happens.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "


    ''' <summary>
    ''' Runs after a byte box loses focus and unpacks that one byte into its device's decoded
    ''' fields, leaving bits that come from other bytes untouched.
    ''' </summary>
    Private Sub txtDeviceName_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtDeviceName1_1.Validated, txtDeviceName2_1.Validated, txtDeviceName3_1.Validated, txtDeviceName4_1.Validated, txtDeviceName5_1.Validated, txtDeviceName6_1.Validated, txtDeviceName7_1.Validated, txtDeviceName8_1.Validated, txtDeviceName1_2.Validated, txtDeviceName2_2.Validated, txtDeviceName3_2.Validated, txtDeviceName4_2.Validated, txtDeviceName5_2.Validated, txtDeviceName6_2.Validated, txtDeviceName7_2.Validated, txtDeviceName8_2.Validated, txtDeviceName1_3.Validated, txtDeviceName2_3.Validated, txtDeviceName3_3.Validated, txtDeviceName4_3.Validated, txtDeviceName5_3.Validated, txtDeviceName6_3.Validated, txtDeviceName7_3.Validated, txtDeviceName8_3.Validated, txtDeviceName1_4.Validated, txtDeviceName2_4.Validated, txtDeviceName3_4.Validated, txtDeviceName4_4.Validated, txtDeviceName5_4.Validated, txtDeviceName6_4.Validated, txtDeviceName7_4.Validated, txtDeviceName8_4.Validated
        ' The box text is read as one hex byte, 00 to FF; anything else makes Convert.ToByte throw
        ' before any field is touched.
        Dim hex As Byte = Convert.ToByte(sender.text, 16)

        ' The control name picks the byte (first digit) and the device (suffix _1 to _4); sender
        ' is Object, so Text and Name are resolved at run time.
        Select Case sender.name
            ' Byte 1 holds identity number bits 0-7: &H1FFF00 keeps bits 8-20, so identity 74565
            ' (&H12345) with byte AB becomes &H123AB, written back as decimal 74667.
            Case "txtDeviceName1_1"
                'Identity Number
                txtIdentityNumber1.Text = (CUInt(txtIdentityNumber1.Text) And &H1FFF00) + hex
            ' Byte 2 holds identity bits 8-15; the mask &H1F00FF clears just those before the
            ' shifted byte is added.
            Case "txtDeviceName2_1"
                'Identity Number
                txtIdentityNumber1.Text = (CUInt(txtIdentityNumber1.Text) And &H1F00FF) + (CUInt(hex) << 8)
            ' Byte 3 is split: its low 5 bits are identity bits 16-20 and its top 3 bits are
            ' manufacturer code bits 0-2. For byte E5, identity gets 5 << 16 and the manufacturer
            ' code low bits become 7.
            Case "txtDeviceName3_1"
                'Identity Number and ManufactureCode
                txtIdentityNumber1.Text = (CUInt(txtIdentityNumber1.Text) And &HFFFF) + (CUInt(hex And &H1F) << 16)
                ' &H7F8 keeps manufacturer code bits 3-10, which come from byte 4.
                txtMfgCode1.Text = (CUInt(txtMfgCode1.Text) And &H7F8) + (hex >> 5)
            ' Byte 4 is manufacturer code bits 3-10; &H7 keeps the three low bits that come from
            ' byte 3.
            Case "txtDeviceName4_1"
                'Manufacturer Code
                txtMfgCode1.Text = (CUInt(txtMfgCode1.Text) And &H7) + (CUInt(hex) << 3)
            ' Byte 5: the low 3 bits are the ECU instance and the top 5 bits the function
            ' instance, so byte 2B gives ECU instance 3 and function instance 5.
            Case "txtDeviceName5_1"
                'ECU Instance and Function Instance
                cmbECUInstance1.SelectedIndex = hex And &H7
                txtFunctionInstance1.Text = hex >> 3
            Case "txtDeviceName6_1"
                'Function
                txtFunction1.Text = hex
            ' Byte 7: bits 1-7 are the vehicle system, and the box text is rewritten with bit 0
            ' cleared, so A5 becomes A4 and the vehicle system is 82.
            Case "txtDeviceName7_1"
                'Vehicle System (Can't change [0] so mask it)
                sender.text = (hex And &HFE).ToString("X2")
                txtVehicleSystem1.Text = hex >> 1
            ' Byte 8: bits 0-3 are the vehicle system instance and bits 4-6 the industry group;
            ' the box is rewritten with bit 7 cleared, so FF becomes 7F with instance 15 and group
            ' 7.
            Case "txtDeviceName8_1"
                'Vehicle System (Can't change [0] so mask it.
                'Arbitrary Address
                sender.text = (hex And &H7F).ToString("X2")
                ' The text is masked first because setting this index can raise
                ' cmbVehicleSystemInstance_SelectedIndexChanged, which rebuilds the byte from the
                ' box's current text and keeps its top four bits.
                cmbVehicleSystemInstance1.SelectedIndex = hex And &HF
                cmbIndustryGroup1.SelectedIndex = (hex >> 4) And &H7

            ' Device 2 repeats the device 1 layout with the _2 controls; devices 3 and 4 below do
            ' the same.
            Case "txtDeviceName1_2"
                'Identity Number
                txtIdentityNumber2.Text = (CUInt(txtIdentityNumber2.Text) And &H1FFF00) + hex
            Case "txtDeviceName2_2"
                'Identity Number
                txtIdentityNumber2.Text = (CUInt(txtIdentityNumber2.Text) And &H1F00FF) + (CUInt(hex) << 8)
            Case "txtDeviceName3_2"
                'Identity Number and ManufactureCode
                txtIdentityNumber2.Text = (CUInt(txtIdentityNumber2.Text) And &HFFFF) + (CUInt(hex And &H1F) << 16)
                txtMfgCode2.Text = (CUInt(txtMfgCode2.Text) And &H7F8) + (hex >> 5)
            Case "txtDeviceName4_2"
                'Manufacturer Code
                txtMfgCode2.Text = (CUInt(txtMfgCode2.Text) And &H7) + (CUInt(hex) << 3)
            Case "txtDeviceName5_2"
                'ECU Instance and Function Instance
                cmbECUInstance2.SelectedIndex = hex And &H7
                txtFunctionInstance2.Text = hex >> 3
            Case "txtDeviceName6_2"
                'Function
                txtFunction2.Text = hex
            Case "txtDeviceName7_2"
                'Vehicle System (Can't change [0] so mask it)
                sender.text = (hex And &HFE).ToString("X2")
                txtVehicleSystem2.Text = hex >> 1
            Case "txtDeviceName8_2"
                'Vehicle System (Can't change [0] so mask it.
                'Arbitrary Address
                sender.text = (hex And &H7F).ToString("X2")
                cmbVehicleSystemInstance2.SelectedIndex = hex And &HF
                cmbIndustryGroup2.SelectedIndex = (hex >> 4) And &H7


            Case "txtDeviceName1_3"
                'Identity Number
                txtIdentityNumber3.Text = (CUInt(txtIdentityNumber3.Text) And &H1FFF00) + hex
            Case "txtDeviceName2_3"
                'Identity Number
                txtIdentityNumber3.Text = (CUInt(txtIdentityNumber3.Text) And &H1F00FF) + (CUInt(hex) << 8)
            Case "txtDeviceName3_3"
                'Identity Number and ManufactureCode
                txtIdentityNumber3.Text = (CUInt(txtIdentityNumber3.Text) And &HFFFF) + (CUInt(hex And &H1F) << 16)
                txtMfgCode3.Text = (CUInt(txtMfgCode3.Text) And &H7F8) + (hex >> 5)
            Case "txtDeviceName4_3"
                'Manufacturer Code
                txtMfgCode3.Text = (CUInt(txtMfgCode3.Text) And &H7) + (CUInt(hex) << 3)
            Case "txtDeviceName5_3"
                'ECU Instance and Function Instance
                cmbECUInstance3.SelectedIndex = hex And &H7
                txtFunctionInstance3.Text = hex >> 3
            Case "txtDeviceName6_3"
                'Function
                txtFunction3.Text = hex
            Case "txtDeviceName7_3"
                'Vehicle System (Can't change [0] so mask it)
                sender.text = (hex And &HFE).ToString("X2")
                txtVehicleSystem3.Text = hex >> 1
            Case "txtDeviceName8_3"
                'Vehicle System (Can't change [0] so mask it.
                'Arbitrary Address
                sender.text = (hex And &H7F).ToString("X2")
                cmbVehicleSystemInstance3.SelectedIndex = hex And &HF
                cmbIndustryGroup3.SelectedIndex = (hex >> 4) And &H7

            Case "txtDeviceName1_4"
                'Identity Number
                txtIdentityNumber4.Text = (CUInt(txtIdentityNumber4.Text) And &H1FFF00) + hex
            Case "txtDeviceName2_4"
                'Identity Number
                txtIdentityNumber4.Text = (CUInt(txtIdentityNumber4.Text) And &H1F00FF) + (CUInt(hex) << 8)
            Case "txtDeviceName3_4"
                'Identity Number and ManufactureCode
                txtIdentityNumber4.Text = (CUInt(txtIdentityNumber4.Text) And &HFFFF) + (CUInt(hex And &H1F) << 16)
                txtMfgCode4.Text = (CUInt(txtMfgCode4.Text) And &H7F8) + (hex >> 5)
            Case "txtDeviceName4_4"
                'Manufacturer Code
                txtMfgCode4.Text = (CUInt(txtMfgCode4.Text) And &H7) + (CUInt(hex) << 3)
            Case "txtDeviceName5_4"
                'ECU Instance and Function Instance
                cmbECUInstance4.SelectedIndex = hex And &H7
                txtFunctionInstance4.Text = hex >> 3
            Case "txtDeviceName6_4"
                'Function
                txtFunction4.Text = hex
            Case "txtDeviceName7_4"
                'Vehicle System (Can't change [0] so mask it)
                sender.text = (hex And &HFE).ToString("X2")
                txtVehicleSystem4.Text = hex >> 1
            Case "txtDeviceName8_4"
                'Vehicle System (Can't change [0] so mask it)
                'Arbitrary Address
                sender.text = (hex And &H7F).ToString("X2")
                cmbVehicleSystemInstance4.SelectedIndex = hex And &HF
                cmbIndustryGroup4.SelectedIndex = (hex >> 4) And &H7

        End Select

    End Sub

    ''' <summary>
    ''' Cancelling holds focus in the box, and the Validated packer runs only when this lets the
    ''' value through.
    ''' </summary>
    Private Sub txtMfgCode_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtMfgCode1.Validating, txtMfgCode2.Validating, txtMfgCode3.Validating, txtMfgCode4.Validating
        Dim hex As UInt32

        Try
            ' Convert.ToUInt32 reads decimal and throws on empty, non-numeric or negative text,
            ' which is reported with the same range message.
            hex = Convert.ToUInt32(sender.text)
        Catch ex As Exception
            MessageBox.Show("Manufacturer Code must be 0 to 2047")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        ' 2047 is the largest 11-bit value, the width split across bytes 3 and 4.
        If hex > 2047 Then
            MessageBox.Show("Manufacturer Code must be 0 to 2047")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
        Else
            ' A valid entry clears the yellow highlight left by an earlier rejection.
            sender.backcolor = SystemColors.Window
        End If
    End Sub

    ''' <summary>
    ''' Splits the 11-bit manufacturer code into bits 5-7 of byte 3 and all of byte 4.
    ''' </summary>
    Private Sub txtMfgCode_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtMfgCode1.Validated, txtMfgCode2.Validated, txtMfgCode3.Validated, txtMfgCode4.Validated
        ' Implicit string-to-UInt32 conversion; Validating has already limited the text to 0-2047.
        Dim hex As UInt32 = sender.text

        Select Case sender.name
            Case "txtMfgCode1"
                ' Byte 3 keeps its identity bits (&H1F) and takes code bits 0-2 in bits 5-7: code
                ' 1234 (&H4D2) with byte 05 gives 45.
                txtDeviceName3_1.Text = ((Convert.ToByte(txtDeviceName3_1.Text, 16) And &H1F) + (hex << 5 And &HE0)).ToString("X2")
                ' Byte 4 gets code bits 3-10: 1234 >> 3 is 154, shown as 9A.
                txtDeviceName4_1.Text = (hex >> 3 And &HFF).ToString("X2")
            Case "txtMfgCode2"
                txtDeviceName3_2.Text = ((Convert.ToByte(txtDeviceName3_2.Text, 16) And &H1F) + (hex << 5 And &HE0)).ToString("X2")
                txtDeviceName4_2.Text = (hex >> 3 And &HFF).ToString("X2")
            Case "txtMfgCode3"
                txtDeviceName3_3.Text = ((Convert.ToByte(txtDeviceName3_3.Text, 16) And &H1F) + (hex << 5 And &HE0)).ToString("X2")
                txtDeviceName4_3.Text = (hex >> 3 And &HFF).ToString("X2")
            Case "txtMfgCode4"
                txtDeviceName3_4.Text = ((Convert.ToByte(txtDeviceName3_4.Text, 16) And &H1F) + (hex << 5 And &HE0)).ToString("X2")
                txtDeviceName4_4.Text = (hex >> 3 And &HFF).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Writes the selected index into the low 3 bits of byte 5, keeping the function instance in
    ''' the top 5.
    ''' </summary>
    Private Sub cmbECUInstance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbECUInstance1.SelectedIndexChanged, cmbECUInstance2.SelectedIndexChanged, cmbECUInstance3.SelectedIndexChanged, cmbECUInstance4.SelectedIndexChanged
        Dim hex As UInt32

        Select Case sender.name
            Case "cmbECUInstance1"
                ' For byte 2B and index 6: 2B And F8 is 28, plus 6 gives 2E.
                hex = Convert.ToByte(txtDeviceName5_1.Text, 16) And &HF8
                hex += sender.SelectedIndex
                txtDeviceName5_1.Text = hex.ToString("X2")
            Case "cmbECUInstance2"
                hex = Convert.ToByte(txtDeviceName5_2.Text, 16) And &HF8
                hex += sender.SelectedIndex
                txtDeviceName5_2.Text = hex.ToString("X2")
            Case "cmbECUInstance3"
                hex = Convert.ToByte(txtDeviceName5_3.Text, 16) And &HF8
                hex += sender.SelectedIndex
                txtDeviceName5_3.Text = hex.ToString("X2")
            Case "cmbECUInstance4"
                hex = Convert.ToByte(txtDeviceName5_4.Text, 16) And &HF8
                hex += sender.SelectedIndex
                txtDeviceName5_4.Text = hex.ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Same checks as txtMfgCode_Validating; 31 is the largest value that fits the 5 function
    ''' instance bits of byte 5.
    ''' </summary>
    Private Sub txtFunctionInstance_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFunctionInstance1.Validating, txtFunctionInstance2.Validating, txtFunctionInstance3.Validating, txtFunctionInstance4.Validating
        Dim hex As UInt32

        Try
            hex = Convert.ToUInt32(sender.text)
        Catch ex As Exception
            MessageBox.Show("Function Instance must be 0 to 31")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        If hex > 31 Then
            MessageBox.Show("Function Instance must be 0 to 31")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
        Else
            sender.backcolor = SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Puts the function instance in bits 3-7 of byte 5 and keeps the ECU instance in bits 0-2:
    ''' instance 5 with byte 2B keeps 3 and adds 28, giving 2B again.
    ''' </summary>
    Private Sub txtFunctionInstance_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFunctionInstance1.Validated, txtFunctionInstance2.Validated, txtFunctionInstance3.Validated, txtFunctionInstance4.Validated
        Select Case sender.name
            Case "txtFunctionInstance1"
                txtDeviceName5_1.Text = ((Convert.ToByte(txtDeviceName5_1.Text, 16) And &H7) + (CUInt(sender.text) << 3)).ToString("X2")
            Case "txtFunctionInstance2"
                txtDeviceName5_2.Text = ((Convert.ToByte(txtDeviceName5_2.Text, 16) And &H7) + (CUInt(sender.text) << 3)).ToString("X2")
            Case "txtFunctionInstance3"
                txtDeviceName5_3.Text = ((Convert.ToByte(txtDeviceName5_3.Text, 16) And &H7) + (CUInt(sender.text) << 3)).ToString("X2")
            Case "txtFunctionInstance4"
                txtDeviceName5_4.Text = ((Convert.ToByte(txtDeviceName5_4.Text, 16) And &H7) + (CUInt(sender.text) << 3)).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Function is the whole of name byte 6.
    ''' </summary>
    Private Sub txtFunction_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtFunction1.Validating, txtFunction2.Validating, txtFunction3.Validating, txtFunction4.Validating
        ' Same checks as the other decimal fields, with 255 as the largest one-byte value.
        Dim hex As UInt32

        Try
            hex = Convert.ToUInt32(sender.text)
        Catch ex As Exception
            MessageBox.Show("Function must be 0 to 255")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        If hex > 255 Then
            MessageBox.Show("Function must be 0 to 255")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
        Else
            sender.backcolor = SystemColors.Window
        End If
    End Sub
    Private Sub txtFunction_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtFunction1.Validated, txtFunction2.Validated, txtFunction3.Validated, txtFunction4.Validated
        Select Case sender.name
            Case "txtFunction1"
                ' Decimal 200 becomes C8.
                txtDeviceName6_1.Text = CUInt(sender.text).ToString("X2")
            Case "txtFunction2"
                txtDeviceName6_2.Text = CUInt(sender.text).ToString("X2")
            Case "txtFunction3"
                txtDeviceName6_3.Text = CUInt(sender.text).ToString("X2")
            Case "txtFunction4"
                txtDeviceName6_4.Text = CUInt(sender.text).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Vehicle System is the top 7 bits of name byte 7; bit 0 stays 0, as txtDeviceName_Validated
    ''' masks it.
    ''' </summary>
    Private Sub txtVehicleSystem_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVehicleSystem1.Validating, txtVehicleSystem2.Validating, txtVehicleSystem3.Validating, txtVehicleSystem4.Validating
        ' 127 is the largest 7-bit value, so shifting it left by one in the Validated handler
        ' still fits one byte.
        Dim hex As UInt32

        Try
            hex = Convert.ToUInt32(sender.text)
        Catch ex As Exception
            MessageBox.Show("Vehicle System must be 0 to 127")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        If hex > 127 Then
            MessageBox.Show("Vehicle System must be 0 to 127")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
        Else
            sender.backcolor = SystemColors.Window
        End If
    End Sub
    Private Sub txtVehicleSystem_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtVehicleSystem1.Validated, txtVehicleSystem2.Validated, txtVehicleSystem3.Validated, txtVehicleSystem4.Validated
        Select Case sender.name
            Case "txtVehicleSystem1"
                ' The shift puts the value in bits 1-7 and leaves bit 0 zero: 82 becomes A4 and
                ' 127 becomes FE.
                txtDeviceName7_1.Text = (CUInt(sender.text) << 1).ToString("X2")
            Case "txtVehicleSystem2"
                txtDeviceName7_2.Text = (CUInt(sender.text) << 1).ToString("X2")
            Case "txtVehicleSystem3"
                txtDeviceName7_3.Text = (CUInt(sender.text) << 1).ToString("X2")
            Case "txtVehicleSystem4"
                txtDeviceName7_4.Text = (CUInt(sender.text) << 1).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Clears the vehicle system instance bits 0-3 of name byte 8 and puts the selected index there.
    ''' </summary>
    Private Sub cmbVehicleSystemInstance_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbVehicleSystemInstance1.SelectedIndexChanged, cmbVehicleSystemInstance2.SelectedIndexChanged, cmbVehicleSystemInstance3.SelectedIndexChanged, cmbVehicleSystemInstance4.SelectedIndexChanged
        Select Case sender.name
            Case "cmbVehicleSystemInstance1"
                ' &HF0 keeps bits 4-7, the industry group and bit 7: byte 35 with index 9 becomes
                ' 39.
                txtDeviceName8_1.Text = ((Convert.ToByte(txtDeviceName8_1.Text, 16) And &HF0) + CByte(sender.SelectedIndex)).ToString("X2")
            Case "cmbVehicleSystemInstance2"
                txtDeviceName8_2.Text = ((Convert.ToByte(txtDeviceName8_2.Text, 16) And &HF0) + CByte(sender.SelectedIndex)).ToString("X2")
            Case "cmbVehicleSystemInstance3"
                txtDeviceName8_3.Text = ((Convert.ToByte(txtDeviceName8_3.Text, 16) And &HF0) + CByte(sender.SelectedIndex)).ToString("X2")
            Case "cmbVehicleSystemInstance4"
                txtDeviceName8_4.Text = ((Convert.ToByte(txtDeviceName8_4.Text, 16) And &HF0) + CByte(sender.SelectedIndex)).ToString("X2")
        End Select
    End Sub

    ''' <summary>
    ''' Form2Param converts the address with Convert.ToByte(..., 16), so it must be one hex byte.
    ''' </summary>
    Private Sub txtJ1939Address_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtJ1939Address1.Validating, txtJ1939Address2.Validating, txtJ1939Address3.Validating, txtJ1939Address4.Validating
        Dim hex As Byte

        Try
            ' Base 16 accepts 00 to FF; non-hex or larger text throws and is rejected in the
            ' Catch.
            hex = Convert.ToByte(sender.text, 16)
        Catch ex As Exception
            MessageBox.Show("J1939 Address must be hex byte")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End Try

        ' Only text that parsed reaches here, so the highlight is cleared.
        sender.backcolor = SystemColors.Window
    End Sub

    ''' <summary>
    ''' The VIN is sent as 17 characters, one a byte.
    ''' </summary>
    Private Sub txtVIN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtVIN1.Validating, txtVIN2.Validating, txtVIN3.Validating, txtVIN4.Validating
        ' Only the length is checked, so any 17 characters pass and an empty box fails.
        If sender.text.length <> 17 Then
            MessageBox.Show("VIN# must be 17 characters")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
        Else
            sender.backcolor = SystemColors.Window
        End If
    End Sub

#End Region
End Class
