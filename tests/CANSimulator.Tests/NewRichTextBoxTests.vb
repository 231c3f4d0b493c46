Imports myRichtext

Public Class NewRichTextBoxTests
    ' Mono's RichTextBox does not take SelectionColor on an empty selection, so the colours
    ' themselves are not checked here; the words the refresh writes back are.
    <Fact>
    Public Sub SyntaxRefreshWritesHintsAndKeywordsInTheirListSpellingButNotInComments()
        OnUI(Sub()
                 Dim editor As New NewRichTextBox()
                 Dim form As New Form()
                 form.Controls.Add(editor)
                 form.Show()
                 editor.Hint = {"TxCANFrame"}
                 editor.ReservedWords = {"If", "Then"}
                 editor.Tex = "if (txcanframe=x) then txcanframeX ' if then" & vbLf & "then"
                 editor.RefreshSyntaxColor()
                 Assert.Equal("If (TxCANFrame=x) Then txcanframeX ' if then" & vbLf & "Then", editor.Tex)
                 form.Close()
             End Sub)
    End Sub
End Class
