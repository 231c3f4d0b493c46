''' <summary>
''' Edits an 8-bit error register as eight checkboxes, one per bit. The constructor stores the given
''' byte in the Shared ErrorRegister with bit 0 set and bit 6 cleared, Load copies each bit into its
''' checkbox, and OK rebuilds the byte from the boxes. Cancel leaves the value as the constructor
''' stored it, and callers read the result from the class after the dialog closes.
''' </summary>
Public Class diaErrorRegister

    ''' <summary>
    ''' Shared, so every instance writes the same value and a new dialog overwrites it.
    ''' </summary>
    Public Shared ErrorRegister As Byte

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        ' Each checked box adds its bit weight, so Gen, Voltage and Comm give 1+4+16=21.
        ErrorRegister = IIf(chkGen.Checked = True, 1, 0) + IIf(chkCurrent.Checked = True, 2, 0) + IIf(chkVoltage.Checked = True, 4, 0) + IIf(chkTemperature.Checked = True, 8, 0) + IIf(chkComm.Checked = True, 16, 0) + IIf(chkDevice.Checked = True, 32, 0) + +IIf(chkReserved.Checked = True, 64, 0) + IIf(chkMfg.Checked = True, 128, 0)
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Sub New(ByVal errorReg As Byte)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        'save last value and display.
        ErrorRegister = (errorReg Or 1)             '1=generic error
        ' An input of &H40 becomes &H41 after the Or, then &H01 after masking with &HBF.
        ErrorRegister = (ErrorRegister And &HBF)    '64 = reserved. cannot be used.
    End Sub

    Private Sub diaErrorRegister_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Runs after the constructor, so the boxes show the adjusted value, not the raw argument.
        If (ErrorRegister And 1) = 1 Then chkGen.Checked = True Else chkGen.Checked = False
        If (ErrorRegister And 2) = 2 Then chkCurrent.Checked = True Else chkCurrent.Checked = False
        If (ErrorRegister And 4) = 4 Then chkVoltage.Checked = True Else chkVoltage.Checked = False
        If (ErrorRegister And 8) = 8 Then chkTemperature.Checked = True Else chkTemperature.Checked = False
        If (ErrorRegister And 16) = 16 Then chkComm.Checked = True Else chkComm.Checked = False
        If (ErrorRegister And 32) = 32 Then chkDevice.Checked = True Else chkDevice.Checked = False
        If (ErrorRegister And 64) = 64 Then chkReserved.Checked = True Else chkReserved.Checked = False
        If (ErrorRegister And 128) = 128 Then chkMfg.Checked = True Else chkMfg.Checked = False
    End Sub
End Class
