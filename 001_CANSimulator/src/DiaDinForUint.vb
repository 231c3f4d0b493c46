''' <summary>
''' Lets the user map each of eight bits to a digital input and reads and writes that mapping as a
''' string whose last character is bit 0. Each character is a DIN index digit, or U for unassigned.
''' The constructor fills every combo box with the parent device's DIN names plus a trailing "No Din
''' Assigned" entry, then preselects each box from the initial string. OK rebuilds ResultStr, which
''' the caller reads after the dialog closes.
''' </summary>
Public Class DiaDinForUint
    Private myParent As frmPCUtility
    Friend ResultStr As String

    Private cmbBitArray(7) As ComboBox

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()

        ' Stays True until the first assigned bit from the top, so unassigned high bits are
        ' dropped rather than written as U.
        Dim endingBlankBits As Boolean = True
        'make the return string
        ResultStr = ""
        ' Walks from bit 7 down to bit 0 so the string ends with bit 0; e.g. bit 1 = DIN 3 and bit
        ' 0 unassigned gives "3U".
        For i As Integer = 7 To 0 Step -1
            If cmbBitArray(i).SelectedIndex <> -1 Then
                ' Index DinQty is the "No Din Assigned" entry, so only real DIN selections append
                ' a digit.
                If (cmbBitArray(i).SelectedIndex < myParent.ConFigDevice.DinQty) Then
                    ResultStr = ResultStr & cmbBitArray(i).SelectedIndex
                    endingBlankBits = False
                ElseIf Not endingBlankBits Then
                    ResultStr = ResultStr & "U"
                End If
            ElseIf Not endingBlankBits Then
                ResultStr = ResultStr & "U"
            End If
        Next

        ' With no assigned bits at all, the result is a single U.
        If ResultStr = "" Then ResultStr = "U"

    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Sub New(ByVal frmMain As frmPCUtility, ByVal InitialDINStr As String)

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

        'To populate the combboxes with the list of the DIN.
        For z As Integer = 0 To 7
            If myParent.ConFigDevice.DinQty >= 1 Then
                For i As Integer = 0 To myParent.ConFigDevice.DinQty - 1
                    cmbBitArray(z).Items.Add(myParent.ConFigDevice.DinName(i))
                Next
            End If
            ' This entry always sits at index DinQty, the index used for unassigned both here and
            ' in OK.
            cmbBitArray(z).Items.Add("No Din Assigned")

            ' Characters are read from the right, so bit z uses the character z places from the
            ' end; bits beyond the string's length are left blank.
            If Len(InitialDINStr) >= z + 1 Then
                If InitialDINStr.Chars(Len(InitialDINStr) - z - 1) = "U" OrElse InitialDINStr.Chars(Len(InitialDINStr) - z - 1) = "u" Then
                    cmbBitArray(z).SelectedIndex = myParent.ConFigDevice.DinQty
                ElseIf Val(InitialDINStr.Chars(Len(InitialDINStr) - z - 1)) <= myParent.ConFigDevice.DinQty Then
                    cmbBitArray(z).SelectedIndex = Val(InitialDINStr.Chars(Len(InitialDINStr) - z - 1))
                Else
                    cmbBitArray(z).SelectedIndex = myParent.ConFigDevice.DinQty
                End If
            Else
                cmbBitArray(z).SelectedIndex = -1
            End If

        Next

    End Sub

End Class
