''' <summary>
''' Shows a timed progress bar that closes itself with DialogResult.OK. Load resets Count to 0, and
''' each Timer1 tick adds one, capped at 140. The bar is set to Count/140*100, so tick 70 shows 50%.
''' The 140th tick closes the form.
''' </summary>
Public Class ProgressDialog
    Dim Count As Integer = 0
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub ProgressDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Count = 0
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Count += 1
        If Count >= 140 Then
            Count = 140
            OK_Button_Click(sender, e)
        End If
        prgbProgress.Value = Count / 140 * 100
        lblProgress.Text = Format(prgbProgress.Value / 100, "0%")
    End Sub
End Class
