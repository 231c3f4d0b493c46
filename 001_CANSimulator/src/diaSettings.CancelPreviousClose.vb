' Handles leaving the settings dialog and stepping back through its tab pages, keeping the owning
' frmPCUtility menus in step. Cancel and FormClosed both re-enable the simulator settings item and
' show the online item. Cancel also restores the three Save items from the states held in the
' *_old fields. Previous moves back one tab, jumping over tab ranges according to the selected
' protocol. Closing copies the chosen COM port to the parent only while its port is not open.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

#Region "Attributes"
    ''' <summary>
    ''' Enabled states of the parent's Save, Save As and Save All items, written back unchanged on
    ''' Cancel.
    ''' </summary>
    Private Save_old As Boolean
    Private SaveAs_old As Boolean
    Private SaveAll_old As Boolean
    Private myParent As frmPCUtility

#End Region

#Region "Events Modified..."

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
        myParent.SimulaorSettingsToolStripMenuItem.Enabled = True
        myParent.menuItemComOnline.Visible = True
        myParent.SaveAllToolStripMenuItem.Enabled = SaveAll_old
        myParent.SaveSettingsToolStripMenuItem.Enabled = Save_old
        myParent.SaveSettingsAsToolStripMenuItem.Enabled = SaveAs_old
        If myParent.ConFigDevice.Protocol = 2 Then ' canOpen
            myParent.ObjectDictionaryToolStripMenuItem.Visible = True
        Else
            myParent.ObjectDictionaryToolStripMenuItem.Visible = False
        End If
    End Sub
    Private Sub btnPrevious_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrevious.Click
        ' Stepping back leaves the last page, so the button label returns to "Next".
        If OK_Button.Text = "OK" Then
            OK_Button.Text = "Next"
        End If
        If TabControl1.SelectedIndex > 0 Then
            Dim idx As Integer = TabControl1.SelectedIndex - 1
            If cmbProtocol.SelectedIndex = 0 Then

                TabControl1.SelectedIndex = idx

            End If
            If cmbProtocol.SelectedIndex = 1 Then
                ' Protocol 1 jumps back over tabs 3 to 7: from tab 8, idx is 7, so tab 2 is shown.
                If idx = 7 Then
                    TabControl1.SelectedIndex = 2
                Else
                    TabControl1.SelectedIndex = idx
                End If
            End If
            If cmbProtocol.SelectedIndex = 2 Then
                ' Protocol 2 jumps back over tabs 3 to 11: from tab 12, idx is 11, so tab 2 is
                ' shown.
                If idx = 11 Then
                    TabControl1.SelectedIndex = 2
                Else
                    TabControl1.SelectedIndex = idx
                End If

            End If
            ' Previous is hidden on the first tab, since there is nothing before it.
            If TabControl1.SelectedIndex = 0 Then
                btnPrevious.Visible = False
            Else
                btnPrevious.Visible = True
            End If

        End If
    End Sub
    ''' <summary>
    ''' Closing validates no box: Mono's Close validates every box of every page, where .NET checks
    ''' only the box being left, and that box was checked when the user left it for OK or Cancel.
    ''' </summary>
    Public Overrides Function ValidateChildren() As Boolean
        Return True
    End Function
    Private Sub diaSettings_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        myHideForm()
        myParent.menuItemComOnline.Visible = True
        myParent.SimulaorSettingsToolStripMenuItem.Enabled = True
        ' Both branches do the same thing: the selected port is copied whether or not a port is
        ' already set, but only while it is closed.
        If myParent.DeviceComPort Is Nothing Then
            If myParent.DeviceComPort_Is_open = False Then
                myParent.DeviceComPort = CStr(cmbComPort.SelectedItem)
            End If
        Else
            If myParent.DeviceComPort_Is_open = False Then
                myParent.DeviceComPort = CStr(cmbComPort.SelectedItem)
            End If

        End If
    End Sub

#End Region

End Class
