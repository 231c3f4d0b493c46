Imports System.ComponentModel
Imports System.Reflection

''' <summary>
''' The J1939 NAME fields of the Simulator Settings wizard: an edit must reach its NAME byte box,
''' and bad text must be refused (yellow, message) before OK converts it.
''' </summary>
Public Class DiaSettingsNameTests
    Private Shared Function Box(dia As diaSettings, name As String) As Control
        Return dia.Controls.Find(name, True)(0)
    End Function

    ' Raises Validating and, when it is not cancelled, Validated, as leaving the box does.
    Private Shared Function Validates(dia As diaSettings, name As String, text As String) As Boolean
        Dim ctl As Control = Box(dia, name)
        ctl.Text = text
        Dim args As New CancelEventArgs
        GetType(Control).GetMethod("OnValidating", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {args})
        If Not args.Cancel Then GetType(Control).GetMethod("OnValidated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(ctl, New Object() {EventArgs.Empty})
        Return Not args.Cancel
    End Function

    ' Opens Simulator Settings from the main menu and runs the check on its dialog.
    Private Shared Sub InSettings(check As Action(Of diaSettings))
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     main.Controls.OfType(Of MenuStrip)().First().Items("SimulaorSettingsToolStripMenuItem").PerformClick()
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
                       Assert.True(Validates(dia, "txtFunction2", "171"))
                       Assert.Equal("AB", Box(dia, "txtDeviceName6_2").Text)
                       Assert.False(Validates(dia, "txtFunction2", "256"))
                       Assert.Equal(Color.Yellow, Box(dia, "txtFunction2").BackColor)
                       Assert.Contains("Function must be 0 to 255", Messages)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VehicleSystemIsTopBitsOfNameByte7AndAtMost127()
        InSettings(Sub(dia)
                       Assert.True(Validates(dia, "txtVehicleSystem3", "85"))
                       Assert.Equal("AA", Box(dia, "txtDeviceName7_3").Text)
                       Assert.False(Validates(dia, "txtVehicleSystem3", "128"))
                   End Sub)
    End Sub

    <Fact>
    Public Sub VehicleSystemInstanceIsLowBitsOfNameByte8()
        InSettings(Sub(dia)
                       Box(dia, "txtDeviceName8_4").Text = "A3"
                       CType(Box(dia, "cmbVehicleSystemInstance4"), ComboBox).SelectedIndex = 9
                       Assert.Equal("A9", Box(dia, "txtDeviceName8_4").Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub J1939AddressMustBeOneHexByte()
        InSettings(Sub(dia)
                       Assert.False(Validates(dia, "txtJ1939Address1", "100"))
                       Assert.Equal(Color.Yellow, Box(dia, "txtJ1939Address1").BackColor)
                       Assert.True(Validates(dia, "txtJ1939Address1", "F9"))
                       Assert.Equal(SystemColors.Window, Box(dia, "txtJ1939Address1").BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub VINMustBe17Characters()
        InSettings(Sub(dia)
                       Assert.False(Validates(dia, "txtVIN4", "EXAMPLE1VEH1CLE"))
                       Assert.True(Validates(dia, "txtVIN4", "EXAMPLE1VEH1CLE03"))
                   End Sub)
    End Sub
End Class
