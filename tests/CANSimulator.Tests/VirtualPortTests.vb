''' <summary>
''' Help > Enable/Disable Virtual Serial Port: frames that the outside program writes on the other
''' end of a VCOM pair (stubs/vcom-pairs.sh) must reach the inputs; frames with a bad sum must not.
''' </summary>
Public Class VirtualPortTests
    ' A frame as CANCTRL.md lays it out: the body, then the 16-bit sum of its bytes, low byte first.
    Private Shared Function Frame(badSum As Boolean, ParamArray body As Byte()) As Byte()
        Dim sum As Integer = body.Sum(Function(b) CInt(b)) Xor If(badSum, 1, 0)
        Return body.Concat({CByte(sum And &HFF), CByte(sum >> 8)}).ToArray()
    End Function

    <Fact>
    Public Sub AnalogAndFaultFramesReachTheInputsUnlessTheirSumIsBad()
        Dim main As frmPCUtility = StartProgram()
        Dim menu As ToolStripMenuItem = main.VirtualSerialPort3ToolStripMenuItem
        Try
            OnUI(Sub()
                     main.ConFigDevice.FaultQty = 16
                     menu.PerformClick()
                 End Sub)
            Assert.True(OnUI(Function() menu.Checked), "VCOM3 opens")
            Dim value = BitConverter.GetBytes(12.5F)
            Dim before As Single = OnUI(Function() main.AnalogInput_g(0, 1))
            Using s As New FileStream("/tmp/vcom/VCOM3.S", FileMode.Open, FileAccess.Write, FileShare.ReadWrite, 1)
                For Each bad In {True, False}
                    Dim bytes = Frame(bad, 0, 0, 1, value(0), value(1), value(2), value(3)).Concat(Frame(bad, 0, 2, 5, 1, 0, 0)).ToArray()
                    s.Write(bytes, 0, bytes.Length)
                    s.Flush()
                    Pump(1000)
                    If bad Then
                        Assert.Equal(before, OnUI(Function() main.AnalogInput_g(0, 1)))
                        Assert.False(OnUI(Function() main.FaultInput_g(0, 0)), "a fault frame with a bad sum is dropped")
                    End If
                Next
            End Using
            Assert.Equal(12.5F, OnUI(Function() main.AnalogInput_g(0, 1)))
            ' Payload bytes are little-endian: byte 1 holds inputs 8 to 15.
            Assert.Equal({True, False, True, True, False}, OnUI(Function() {main.FaultInput_g(0, 0), main.FaultInput_g(0, 1), main.FaultInput_g(0, 2), main.FaultInput_g(0, 8), main.FaultInput_g(0, 9)}))
        Finally
            OnUI(Sub() If menu.Checked Then menu.PerformClick())
            CloseProgram(main)
        End Try
    End Sub
End Class
