''' <summary>
''' External Inputs > Analog Inputs: a value typed into an input's box reaches AnalogInput_g when
''' it is a number within the input's limits, and is refused with the window's message otherwise.
''' </summary>
Public Class AnalogInputTests
    <Fact>
    Public Sub TypedValuesReachTheInputOnlyWhenNumericAndWithinLimits()
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     main.ConFigDevice.DeviceQty = 2
                     main.ConFigDevice.AnalogInputQty = 2
                     main.ConFigDevice.AnalogInputMin(1) = -10
                     main.ConFigDevice.AnalogInputMax(1) = 90
                     main.AnalogInputsToolStripMenuItem.PerformClick()
                     Dim win = main.MdiChildren.OfType(Of frmAnalogInput)().Single()
                     ' Box names are device * 32 + input: device 2, input 2 is "33".
                     Dim box = Find(Of TextBox)(win, "33")
                     Dim gauge = Find(Of AGauge)(win, "33")
                     Assert.True(Leave(box, "12.5"))
                     Assert.Equal(12.5F, main.AnalogInput_g(1, 1))
                     Assert.Equal(12.5F, gauge.Value)
                     Assert.False(Leave(box, "abc"))
                     Assert.False(Leave(box, "90.5"))
                     Assert.Equal(12.5F, main.AnalogInput_g(1, 1))
                     win.tabControl1.SelectedIndex = 1
                     win.SetAllAnalogsToMaximumToolStripMenuItem.PerformClick()
                     Assert.Equal(90.0F, main.AnalogInput_g(1, 1))
                     win.ClearAllAnalogValuesToolStripMenuItem.PerformClick()
                     Assert.Equal(-10.0F, main.AnalogInput_g(1, 1))
                     Assert.Equal(0.0F, main.AnalogInput_g(0, 1))
                 End Sub)
            Pump(300)
            Assert.Contains("Value must be float or integer", Messages)
            Assert.Contains("Value must be between -10 amd 90", Messages)
        Finally
            CloseProgram(main)
        End Try
    End Sub
End Class
