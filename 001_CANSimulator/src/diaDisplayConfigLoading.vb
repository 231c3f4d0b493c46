''' <summary>
''' Shows the progress that diaSettings writes to diaSettings.progress4ConfigLoading while it
''' loads, and closes itself when loading reaches 100.
''' </summary>
Public Class diaDisplayConfigLoading

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        prgbProgress.Value = diaSettings.progress4ConfigLoading
        lblProgress.Text = Format(prgbProgress.Value / 100, "0%")
        If diaSettings.progress4ConfigLoading >= 100 Then
            Timer1.Enabled = False
            Me.Close()
        End If
    End Sub
End Class
