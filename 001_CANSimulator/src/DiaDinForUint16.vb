Public Class DiaDinForUint16
    Private myParent As frmPCUtility
    ''' <summary>
    ''' Set only by the OK handler: one entry per kept bit, highest bit first, with U marking a bit
    ''' that has no input.
    ''' </summary>
    Friend ResultStr As String



    Private Sub OK_Button_Click(sender As System.Object, e As System.EventArgs) Handles OK_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
        ResultStr = ""
        ' bfirst stays True until the first bit with an input is met, so blank or unassigned high
        ' bits are dropped rather than written as leading U characters; lower ones still become U.
        ' Example: bit 1 set to input 2, bit 0 unassigned, others blank gives "2U".
        Dim bfirst As Boolean = True
        For i = 15 To 0 Step -1
            If cmbBitArray(i).SelectedIndex = -1 Then
                If bfirst = False Then
                    ResultStr = ResultStr & "U"
                End If
            ElseIf cmbBitArray(i).SelectedIndex < myParent.ConFigDevice.DinQty Then
                ResultStr = ResultStr & cmbBitArray(i).SelectedIndex
                bfirst = False
            Else
                If bfirst = False Then
                    ResultStr = ResultStr & "U"
                End If
            End If
        Next
        ' If no bit has an input, the result is a single U.
        If ResultStr = "" Then ResultStr = "U"
    End Sub

    Private Sub Cancel_Button_Click(sender As System.Object, e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Array index is the bit number, 0 to 15.
    ''' </summary>
    Private cmbBitArray(15) As ComboBox
    Public Sub New(frmMain As frmPCUtility, InitialDINStr As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        myParent = frmMain
        cmbBitArray(0) = cmbBit0
        cmbBitArray(1) = cmbBit1
        cmbBitArray(2) = cmbBit2
        cmbBitArray(3) = cmbBit3
        cmbBitArray(4) = cmbBit4
        cmbBitArray(5) = cmbBit5
        cmbBitArray(6) = cmbBit6
        cmbBitArray(7) = cmbBit7
        cmbBitArray(8) = cmbBit8
        cmbBitArray(9) = cmbBit9
        cmbBitArray(10) = cmbBit10
        cmbBitArray(11) = cmbBit11
        cmbBitArray(12) = cmbBit12
        cmbBitArray(13) = cmbBit13
        cmbBitArray(14) = cmbBit14
        cmbBitArray(15) = cmbBit15

        ' Each box lists the input names in order, then No Din Assigned at index DinQty, so a
        ' selected index doubles as an input number.
        For i = 0 To 15
            If myParent.ConFigDevice.DinQty >= 1 Then
                For j = 0 To myParent.ConFigDevice.DinQty - 1
                    cmbBitArray(i).Items.Add(myParent.ConFigDevice.DinName(j))
                Next
            End If
            cmbBitArray(i).Items.Add("No Din Assigned")

            ' The string is read from its right end, so its last character sets bit 0; bits beyond
            ' its length are left blank (-1).
            If Len(InitialDINStr) >= i + 1 Then
                If InitialDINStr.Chars(Len(InitialDINStr) - i - 1) = "U" OrElse InitialDINStr.Chars(Len(InitialDINStr) - i - 1) = "u" Then
                    cmbBitArray(i).SelectedIndex = myParent.ConFigDevice.DinQty
                Else
                    ' Val turns the digit character into a number, and a value above DinQty falls
                    ' back to No Din Assigned. Example with DinQty 4: "2U" sets bit 0 to No Din
                    ' Assigned and bit 1 to input 2.
                    If Val(InitialDINStr.Chars(Len(InitialDINStr) - i - 1)) <= myParent.ConFigDevice.DinQty Then
                        cmbBitArray(i).SelectedIndex = Val(InitialDINStr.Chars(Len(InitialDINStr) - i - 1))
                    Else
                        cmbBitArray(i).SelectedIndex = myParent.ConFigDevice.DinQty
                    End If
                End If
            Else
                cmbBitArray(i).SelectedIndex = -1
            End If
        Next
    End Sub
End Class
