Public Class PostCodeDisplay

    ''' <summary>
    ''' The script text appears unchanged in the read-only box, and the caption is left as designed.
    ''' </summary>
    Public Sub New(ByVal MyCode As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        RichT4Code.Text = MyCode
    End Sub

End Class
