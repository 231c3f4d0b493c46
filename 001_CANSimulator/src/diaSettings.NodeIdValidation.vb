' Keeps a settings form's node ID and device name fields consistent: choosing an industry group
' writes that index into bits 4–6 of the matching hex byte text box, and leaving a node ID box
' checks its value before focus can move on. Each of the four numbered controls shares one
' handler, which picks its paired control by the sender's name.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

#Region "Validation Proc"
    Private Sub cmbIndustryGroup_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbIndustryGroup1.SelectedIndexChanged, cmbIndustryGroup2.SelectedIndexChanged, cmbIndustryGroup3.SelectedIndexChanged, cmbIndustryGroup4.SelectedIndexChanged
        Select Case sender.name
            Case "cmbIndustryGroup1"
                ' Masking with &H8F clears bits 4–6 and keeps bit 7 and the low nibble, then the
                ' index is shifted into bits 4–6; for example, "A5" masks to &H85, and index 3
                ' adds &H30, giving "B5". The box must already hold a hex byte, and indexes above
                ' 7 reach bit 7.
                txtDeviceName8_1.Text = ((Convert.ToByte(txtDeviceName8_1.Text, 16) And &H8F) + CByte(sender.selectedindex << 4)).ToString("X2")
            Case "cmbIndustryGroup2"
                txtDeviceName8_2.Text = ((Convert.ToByte(txtDeviceName8_2.Text, 16) And &H8F) + CByte(sender.selectedindex << 4)).ToString("X2")
            Case "cmbIndustryGroup3"
                txtDeviceName8_3.Text = ((Convert.ToByte(txtDeviceName8_3.Text, 16) And &H8F) + CByte(sender.selectedindex << 4)).ToString("X2")
            Case "cmbIndustryGroup4"
                txtDeviceName8_4.Text = ((Convert.ToByte(txtDeviceName8_4.Text, 16) And &H8F) + CByte(sender.selectedindex << 4)).ToString("X2")
        End Select
    End Sub

    Private Sub txtNodeID_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtNodeID1.Validating, txtNodeID2.Validating, txtNodeID3.Validating, txtNodeID4.Validating
        Dim nodeID As Byte
        Try
            ' Base-16 conversion throws on empty text, non-hex characters or values above FF, so
            ' the catch covers all of these.
            nodeID = Convert.ToByte(sender.text, 16)
        Catch ex As Exception
            MessageBox.Show("Node ID must be hex in Range 0x1 to 0x7F")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            ' Cancelling the event keeps focus in the box until it holds a valid value.
            e.Cancel = True
            Exit Sub
        End Try
        ' A parsed byte of 0 or &H80–&HFF is rejected here.
        If nodeID = 0 OrElse nodeID > 127 Then
            MessageBox.Show("Node ID must be hex in Range 0x1 to 0x7F")
            sender.backcolor = Color.Yellow
            sender.selectall()
            sender.focus()
            e.Cancel = True
            Exit Sub
        End If
        ' Each box is compared only with the lower-numbered boxes, by node ID value, so "5" and
        ' "05" are the same ID and txtNodeID1 never reports a duplicate.
        Select Case sender.name
            Case "txtNodeID2"
                If SameHex(sender.Text, txtNodeID1.Text) Then
                    MessageBox.Show("Node ID must be unique")
                    sender.backcolor = Color.Yellow
                    sender.selectall()
                    sender.focus()
                    e.Cancel = True
                    Exit Sub
                End If
            Case "txtNodeID3"
                If SameHex(sender.Text, txtNodeID1.Text) OrElse SameHex(sender.Text, txtNodeID2.Text) Then
                    MessageBox.Show("Node ID must be unique")
                    sender.backcolor = Color.Yellow
                    sender.selectall()
                    sender.focus()
                    e.Cancel = True
                    Exit Sub
                End If
            Case "txtNodeID4"
                If SameHex(sender.Text, txtNodeID1.Text) OrElse SameHex(sender.Text, txtNodeID2.Text) OrElse SameHex(sender.Text, txtNodeID3.Text) Then
                    MessageBox.Show("Node ID must be unique")
                    sender.backcolor = Color.Yellow
                    sender.selectall()
                    sender.focus()
                    e.Cancel = True
                    Exit Sub
                End If
        End Select
        ' This runs only when every check has passed, and it clears the yellow left by an earlier
        ' failure.
        sender.backcolor = SystemColors.Window
    End Sub

#End Region

End Class
