''' <summary>
''' External Inputs: checking a fault, discrete or warning box in its window must set the main
''' window's flag for that device and input.
''' </summary>
Public Class InputFormsTests
    Private Shared Function Box(frm As Form, group As String, text As String) As CheckBox
        ' Finds the group box by name, then the first check box inside it with exactly that text;
        ' a missing group or box throws.
        Return Find(Of Control)(frm, group).Controls.OfType(Of CheckBox)().First(Function(c) c.Text = text)
    End Function

    <Fact>
    Public Sub CheckingAnInputBoxSetsItsFlag()
        Dim main As frmPCUtility = StartProgram()
        Try
            OnUI(Sub()
                     ' Fault names are zero-based, so FaultName(2) labels the third box "F3"; the
                     ' same holds for the warning "W3".
                     main.ConFigDevice.FaultQty = 3
                     main.ConFigDevice.FaultName(2) = "F3"
                     main.ConFigDevice.WarningQty = 3
                     main.ConFigDevice.WarningName(2) = "W3"
                     main.FaultInputsToolStripMenuItem.PerformClick()
                     main.WarningInputsToolStripMenuItem.PerformClick()
                     Dim fault As Form = main.MdiChildren.OfType(Of frmFaultInput)().First()
                     Dim warning As Form = main.MdiChildren.OfType(Of frmWarning)().First()

                     Box(fault, "grpDevice2Fault", "F3").Checked = True
                     Box(fault, "grpDevice3Discrete", "DIN2").Checked = True
                     Box(warning, "grpDevice4Warning", "W3").Checked = True
                     ' The flags are indexed [device - 1, input - 1]: F3 on device 2 is (1,2),
                     ' DIN2 on device 3 is (2,1) and W3 on device 4 is (3,2).
                     Assert.True(main.FaultInput_g(1, 2))
                     Assert.True(main.DigitalInput_g(2, 1))
                     Assert.True(main.WarningInput_g(3, 2))
                     ' Device 1's F3 box was never checked, so setting device 2's box must not
                     ' reach the flag of any other device.
                     Assert.False(main.FaultInput_g(0, 2))

                     Box(fault, "grpDevice2Fault", "F3").Checked = False
                     ' Unchecking the box must clear the flag again.
                     Assert.False(main.FaultInput_g(1, 2))
                 End Sub)
        Finally
            CloseProgram(main)
        End Try
    End Sub
End Class
