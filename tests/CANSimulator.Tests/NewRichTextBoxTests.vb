Imports myRichtext

Public Class NewRichTextBoxTests
    Private Shared Function ColorAt(box As RichTextBox, index As Integer) As Color
        box.Select(index, 1)
        Return box.SelectionColor
    End Function

    <Fact>
    Public Sub SyntaxColorMarksHintsKeywordsAndComments()
        OnUI(Sub()
                 Dim editor As New NewRichTextBox()
                 Dim form As New Form()
                 form.Controls.Add(editor)
                 form.Show()
                 editor.Hint = {"TxCANFrame"}
                 editor.ReservedWords = {"If", "Then"}
                 editor.Tex = "if txcanframe then x ' note" & vbLf & "y"
                 editor.RefreshSyntaxColor()
                 Dim box = editor.Controls.OfType(Of RichTextBox)().First()
                 ' The list spelling replaces the typed one.
                 Assert.StartsWith("If TxCANFrame Then x ' note", box.Text)
                 Assert.Equal(Color.Blue.ToArgb(), ColorAt(box, 0).ToArgb())
                 Assert.Equal(Color.Chocolate.ToArgb(), ColorAt(box, 3).ToArgb())
                 Assert.Equal(Color.Black.ToArgb(), ColorAt(box, 19).ToArgb())
                 Assert.Equal(Color.Green.ToArgb(), ColorAt(box, 22).ToArgb())
                 Assert.Equal(Color.Black.ToArgb(), ColorAt(box, box.TextLength - 1).ToArgb())
                 form.Close()
             End Sub)
    End Sub
End Class
