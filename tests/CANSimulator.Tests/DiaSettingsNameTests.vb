''' <summary>
''' The J1939 NAME fields of the Simulator Settings wizard: an edit must reach its NAME byte box,
''' and bad text must be refused (yellow, message) before OK converts it.
''' </summary>
Public Class DiaSettingsNameTests
    ' Opens Simulator Settings from the main menu and runs the check on its dialog.
    Private Shared Sub InSettings(check As Action(Of diaSettings))
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     ' The click opens the dialog and DoEvents lets it show; check then runs on
                     ' the UI thread against main.diaDeviceConfig.
                     main.SimulaorSettingsToolStripMenuItem.PerformClick()
                     Application.DoEvents()
                     check(main.diaDeviceConfig)
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub

    <Fact>
    Public Sub FunctionIsNameByte6AndAtMost255()
        InSettings(Sub(dia)
                       ' 171 is &HAB, so NAME byte 6 reads "AB".
                       Assert.True(Leave(dia.txtFunction2, "171"))
                       Assert.Equal("AB", dia.txtDeviceName6_2.Text)
                       ' 256 is past a byte, so Leave fails, the box turns yellow and the message
                       ' is shown.
                       Assert.False(Leave(dia.txtFunction2, "256"))
                       Assert.Equal(Color.Yellow, dia.txtFunction2.BackColor)
                       Assert.Contains("Function must be 0 to 255", Messages)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VehicleSystemIsTopBitsOfNameByte7AndAtMost127()
        InSettings(Sub(dia)
                       ' 85 shifted one bit left is 170, &HAA, so the value fills the top seven
                       ' bits of byte 7; 128 needs eight bits and is refused.
                       Assert.True(Leave(dia.txtVehicleSystem3, "85"))
                       Assert.Equal("AA", dia.txtDeviceName7_3.Text)
                       Assert.False(Leave(dia.txtVehicleSystem3, "128"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub VehicleSystemInstanceIsLowBitsOfNameByte8()
        InSettings(Sub(dia)
                       ' The high digit A of the box is kept while the instance index 9 replaces
                       ' the low digit, giving "A9".
                       dia.txtDeviceName8_4.Text = "A3"
                       dia.cmbVehicleSystemInstance4.SelectedIndex = 9
                       Assert.Equal("A9", dia.txtDeviceName8_4.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub J1939AddressMustBeOneHexByte()
        InSettings(Sub(dia)
                       ' "100" is three hex digits, &H100 = 256, and is refused; "F9" fits a byte
                       ' and the box returns to the window colour.
                       Assert.False(Leave(dia.txtJ1939Address1, "100"))
                       Assert.Equal(Color.Yellow, dia.txtJ1939Address1.BackColor)
                       Assert.True(Leave(dia.txtJ1939Address1, "F9"))
                       Assert.Equal(SystemColors.Window, dia.txtJ1939Address1.BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VINMustBe17Characters()
        InSettings(Sub(dia)
                       ' Fifteen characters are refused and seventeen are accepted.
                       Assert.False(Leave(dia.txtVIN4, "EXAMPLE1VEH1CLE"))
                       Assert.True(Leave(dia.txtVIN4, "EXAMPLE1VEH1CLE03"))
                   End Sub)
    End Sub
End Class
