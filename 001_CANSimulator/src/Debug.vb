''' <summary>
''' Replaces all text in the RichTextDebug control with the string passed to setDisplay.
''' </summary>
Public Class Debug


    Public Sub setDisplay(ByVal text As String)
        RichTextDebug.Text = text
    End Sub

    Private Sub RichTextDebug_MouseUp(sender As Object, e As MouseEventArgs) Handles RichTextDebug.MouseUp

    End Sub
End Class
