''' <summary>
''' Hosts a RichTextBox that colors its text as the user types: words found in the lstHint list turn
''' Chocolate, words found in lstKeyWords turn Blue, text from an apostrophe to the end of its line
''' turns Green, and the rest stays Black. The Hint and ReservedWords properties fill those two list
''' boxes. The boxes then serve both as the match lists for coloring and as pop-up pickers opened
''' with Ctrl+Space. Coloring works by deleting text and re-inserting it piece by piece, with
''' SelectionColor set before each piece: RefreshSyntaxColor does this for the whole text and
''' RefreshRow for one line. RichTextBox1_KeyUp decides which of the two runs after each key, and it
''' also toggles the pop-ups.
''' </summary>
Public Class NewRichTextBox

    ''' <summary>
    ''' Set True by RichTextBox1_KeyUp after the quote key and False after Enter.
    ''' </summary>
    Dim comment As Boolean = False

    ''' <summary>
    ''' Backing array for Hint; coloring searches lstHint's items, not this array, so the two stay
    ''' in step only through the Hint setter.
    ''' </summary>
    Dim mHintStr() As String

    Dim mReservedWords() As String

    Public Property Hint As String()
        Get
            Return mHintStr
        End Get

        Set(value As String())
            ' A Nothing value is ignored, so both the array and the existing list items are kept.
            If value Is Nothing Then Exit Property
            mHintStr = value
            ' Old items are cleared first so that each assignment replaces the list rather than
            ' extending it; duplicate entries in value are added as given.
            Me.lstHint.Items.Clear()

            For i As Integer = 0 To mHintStr.Length - 1
                Me.lstHint.Items.Add(mHintStr(i))
            Next

        End Set
    End Property

    Public Property ReservedWords As String()
        Get
            Return mReservedWords
        End Get
        Set(value As String())
            If value Is Nothing Then Exit Property
            mReservedWords = value
            ' Same replace-not-append rule as Hint; these items are the words RefreshRow and
            ' RefreshSyntaxColor color Blue.
            Me.lstKeyWords.Items.Clear()

            For i As Integer = 0 To mReservedWords.Length - 1
                Me.lstKeyWords.Items.Add(mReservedWords(i))
            Next

        End Set
    End Property

    Public Property Tex As String
        Get
            ' Reads and writes the inner box's text directly; assigning runs none of the coloring
            ' code, so new text shows no colors until RefreshSyntaxColor is called.
            Return Me.RichTextBox1.Text
        End Get

        Set(ByVal value As String)
            Me.RichTextBox1.Text = value
        End Set
    End Property

    Public Property ReadOnl As Boolean
        Get
            Return Me.RichTextBox1.ReadOnly
        End Get
        Set(ByVal value As Boolean)
            Me.RichTextBox1.ReadOnly = value
        End Set
    End Property


    Public Sub RefreshRow(ByVal row As Integer)

        ' Recolors one zero-based line: it copies the line into buf, deletes it from the box, then
        ' re-inserts it left to right at the caret in pieces, each given its color just before
        ' insertion. buffer holds everything not yet inserted; words holds only the run of
        ' delimiters at its head, so buffer minus that prefix is the pending word. The caller's
        ' selection is saved first and restored on every exit path.
        Dim start As Integer
        Dim [end] As Integer
        Dim i As Integer
        Dim next_i As Integer
        Dim CanChangeColor As Boolean = True
        Dim buffer As New System.Text.StringBuilder
        Dim words As New System.Text.StringBuilder
        Dim buf As String
        Dim sel As Integer
        Dim selLen As Integer

        'obtain start of the current line
        start = Me.RichTextBox1.GetFirstCharIndexFromLine(row)
        ' Saved before any edit because the inserts and selections below move the caret.
        sel = Me.RichTextBox1.SelectionStart
        selLen = Me.RichTextBox1.SelectionLength
        Me.RichTextBox1.SelectionStart = start

        'obtain end of the current line
        If (row + 1) <= Me.RichTextBox1.Lines.Length - 1 Then
            ' For every line but the last, the range ends just before the next line's first
            ' character, so buf includes this line's line feed; the last line runs to the end of
            ' the text and has none.
            [end] = Me.RichTextBox1.GetFirstCharIndexFromLine(row + 1) - 1
        Else
            [end] = Me.RichTextBox1.Text.Length - 1
        End If

        'remove line beeing refreshed
        buf = Me.RichTextBox1.Text.Substring(start, ([end] - start) + 1)
        ' The whole line is deleted at once and the loop rebuilds it at start, so the caret always
        ' sits at the end of what has been re-inserted so far.
        Me.RichTextBox1.Select(start, ([end] - start) + 1)
        Me.RichTextBox1.SelectedText = ""
        Me.RichTextBox1.SelectionStart = start

        ' With Dim in lstKeyWords, the line "Dim x = 1" plus line feed is rebuilt as follows: on
        ' the first space the pending word Dim matches and goes in Blue; on the next space " x"
        ' goes in Black; "=" and the spaces around it only grow buffer and words; on the line feed
        ' " = 1" goes in Black, and since that is the last index the line feed itself is inserted
        ' and the method returns.
        For i = start To [end]

            'refresh keywords
            next_i = i - start

            'check if a comment starts here
            If buf(next_i) = "'"c Then

                'color black before
                Me.RichTextBox1.SelectionColor = Color.Black
                ' An apostrophe ends word matching: whatever is pending, including a partly read
                ' word, goes in Black without a lookup, and the rest of buf from the apostrophe,
                ' line feed included, goes in Green.
                Me.RichTextBox1.SelectedText = buffer.ToString
                'color green for comment
                Me.RichTextBox1.SelectionColor = Color.Green
                Me.RichTextBox1.SelectedText = buf.Substring(next_i)
                Me.RichTextBox1.SelectionColor = Color.Black
                Me.RichTextBox1.SelectionStart = sel 'restore cursor position
                Me.RichTextBox1.SelectionLength = selLen
                Exit Sub
            End If
            ' These characters separate words; any other character counts as part of a word.
            If buf(next_i) = vbTab OrElse buf(next_i) = " "c OrElse buf(next_i) = "("c OrElse buf(next_i) = "="c OrElse buf(next_i) = "+"c OrElse buf(next_i) = "-"c OrElse buf(next_i) = "*"c OrElse buf(next_i) = "/"c OrElse buf(next_i) = "<"c OrElse buf(next_i) = ">"c OrElse buf(next_i) = ")"c OrElse buf(next_i) = vbLf Then 'check if its a space or return

                ' CanChangeColor True means no word character has been seen since the last flush,
                ' so the delimiter just extends the leading run in both builders.
                If CanChangeColor = True Then
                    'color black every unkown word
                    buffer.Append(buf(next_i))
                    words.Append(buf(next_i))
                Else
                    CanChangeColor = True
                    ' Dropping the first words.Length characters strips the leading delimiters;
                    ' for example buffer " x" with words " " gives x.
                    Dim word As String = buffer.ToString.Substring(words.Length) ' take the word, 
                    Dim j As Integer

                    ' Matching ignores case, and lstHint is searched before lstKeyWords, so a word
                    ' in both lists is colored Chocolate. On a match the list item's own text is
                    ' inserted in place of the typed word, so the word takes the item's casing.
                    For j = 0 To lstHint.Items.Count - 1 'search if its a hint
                        If word.ToUpper = lstHint.Items(j).ToString.ToUpper Then
                            'if yes color chocolate
                            Me.RichTextBox1.SelectionColor = Color.Black
                            Me.RichTextBox1.SelectedText = words.ToString
                            Me.RichTextBox1.SelectionColor = Color.Chocolate
                            Me.RichTextBox1.SelectedText = lstHint.Items(j).ToString
                            GoTo out
                        End If
                    Next

                    For j = 0 To lstKeyWords.Items.Count - 1 'search if its a keyword
                        If word.ToUpper = lstKeyWords.Items(j).ToString.ToUpper Then
                            'if yes color blue
                            Me.RichTextBox1.SelectionColor = Color.Black
                            Me.RichTextBox1.SelectedText = words.ToString
                            Me.RichTextBox1.SelectionColor = Color.Blue
                            Me.RichTextBox1.SelectedText = lstKeyWords.Items(j).ToString
                            Me.RichTextBox1.SelectionColor = Color.Black
                            GoTo out
                        End If
                    Next

                    'if its not a keyword
                    'color black every unkown word
                    Me.RichTextBox1.SelectionColor = Color.Black
                    Me.RichTextBox1.SelectedText = buffer.ToString
out:
                    ' Both builders restart with the current delimiter as the new leading run;
                    ' that delimiter is not inserted yet.
                    buffer.Remove(0, buffer.Length)
                    buffer.Append(buf(next_i))
                    words.Remove(0, words.Length)
                    words.Append(buf(next_i))
                    ' All characters before index next_i are back in the box now, so start +
                    ' next_i is where the next piece goes.
                    Me.RichTextBox1.SelectionStart = start + next_i 'reset cursor position
                    ' On the last character the pending delimiter is inserted and the method
                    ' returns here, skipping the block below.
                    If i = [end] Then
                        Me.RichTextBox1.SelectedText = words.ToString
                        Me.RichTextBox1.SelectionStart = sel 'restore cursor position
                        Me.RichTextBox1.SelectionLength = selLen
                        Exit Sub
                    End If
                End If

            Else

                ' A word character is only buffered; it marks that a word is pending.
                CanChangeColor = False
                buffer.Append(buf(next_i))
            End If

            'restore tale ultima rinfrescata
            If i = [end] Then

                'color black
                Me.RichTextBox1.SelectionColor = Color.Black
                ' Reached at the last index when the line ends in a word character or in a run of
                ' delimiters; the remainder goes in Black without a list lookup.
                Me.RichTextBox1.SelectedText = buffer.ToString
            End If
        Next i
        Me.RichTextBox1.SelectionStart = sel 'reset cursor position
        Me.RichTextBox1.SelectionLength = selLen
    End Sub

    ''' <summary>
    ''' Refreshes the syntax colors of the whole text.
    ''' </summary>
    Public Sub RefreshSyntaxColor()


        'this algoritmh refresh colors of words
        Dim word As New System.Text.StringBuilder
        ' buffer holds text not yet re-inserted and word the leading delimiters in it, as in
        ' RefreshRow. LastWasACapoWithoutColourToRefresh is True while inside a comment, from an
        ' apostrophe up to the next line feed.
        Dim buffer As New System.Text.StringBuilder
        Dim CanChangeColor As Boolean = True
        Dim LastWasACapoWithoutColourToRefresh As Boolean = False
        ' The text is copied before the box is cleared; all later reads come from this copy while
        ' all writes go to the box.
        Dim text As String = Me.RichTextBox1.Text
        Dim word_str As String
        Dim i As Integer
        Dim j As Integer
        Dim addedLf As Boolean = False

        ' Empty text returns at once, which also keeps text.Chars(text.Length - 1) below in range.
        If text.Length = 0 Then Exit Sub
        'it removes the whole text on screen and refreshes it word by word
        Me.RichTextBox1.Text = Me.RichTextBox1.Text.Remove(0)

        'text could end without \n so it asures that
        If text.Chars(text.Length - 1) <> vbLf Then
            ' The added line feed makes the last word pass through the line-feed branch and get
            ' matched; it is deleted again at the end.
            text += vbLf
            addedLf = True
        End If

        Me.RichTextBox1.SelectionStart = 0

        ' Each re-inserted piece reproduces its source characters, so index i in text also marks
        ' the caret position in the box, which the SelectionStart resets below rely on.
        For i = 0 To text.Length - 1
            'refresh keywords

            'check if a comment is open
            If LastWasACapoWithoutColourToRefresh Then

                ' Inside a comment nothing is matched and characters are only buffered; at the
                ' line feed the whole comment, line feed included, is inserted in Green and normal
                ' scanning resumes.
                If text(i) = vbLf Then
                    LastWasACapoWithoutColourToRefresh = False
                    buffer.Append(text(i))
                    'color green before
                    Me.RichTextBox1.SelectionColor = Color.Green
                    Me.RichTextBox1.SelectedText = buffer.ToString
                    CanChangeColor = True
                    Me.RichTextBox1.SelectionStart = i + 1 'reset cursor position
                    word_str = buffer.ToString.Trim
                    word.Remove(0, word.Length)
                    buffer.Remove(0, buffer.Length)
                Else
                    buffer.Append(text(i))
                End If

            Else
                ' The pending text, including any word directly before the apostrophe, goes in
                ' Black without a lookup; the apostrophe then starts the buffered comment.
                If text(i) = "'"c Then
                    'color black before
                    Me.RichTextBox1.SelectionColor = Color.Black
                    Me.RichTextBox1.SelectedText = buffer.ToString
                    LastWasACapoWithoutColourToRefresh = True
                    buffer.Remove(0, buffer.Length)
                    buffer.Append(text(i))

                ElseIf text(i) = vbTab OrElse text(i) = " "c OrElse text(i) = "("c OrElse text(i) = "="c OrElse text(i) = "+"c OrElse text(i) = "-"c OrElse text(i) = "*"c OrElse text(i) = "/"c OrElse text(i) = "<"c OrElse text(i) = ">"c OrElse text(i) = ")"c Then 'check if its a space or return

                    ' Same delimiter handling as in RefreshRow, except that here the line feed is
                    ' not in the delimiter set and has a branch of its own.
                    If CanChangeColor = True Then
                        'color black every unkown word
                        buffer.Append(text(i))
                        word.Append(text(i))
                    Else
                        CanChangeColor = True
                        word_str = buffer.ToString.Substring(word.Length) ' take the word, 

                        For j = 0 To lstHint.Items.Count - 1 'search if its a hint
                            If word_str.ToUpper = lstHint.Items(j).ToString.ToUpper Then
                                'if yes color chocolate
                                Me.RichTextBox1.SelectionColor = Color.Black
                                Me.RichTextBox1.SelectedText = word.ToString
                                Me.RichTextBox1.SelectionColor = Color.Chocolate
                                Me.RichTextBox1.SelectedText = lstHint.Items(j).ToString

                                GoTo out
                            End If
                        Next

                        For j = 0 To lstKeyWords.Items.Count - 1 'search if its a keyword
                            If word_str.ToUpper = lstKeyWords.Items(j).ToString.ToUpper Then
                                'if yes color blue
                                Me.RichTextBox1.SelectionColor = Color.Black
                                Me.RichTextBox1.SelectedText = word.ToString
                                Me.RichTextBox1.SelectionColor = Color.Blue
                                Me.RichTextBox1.SelectedText = lstKeyWords.Items(j).ToString
                                Me.RichTextBox1.SelectionColor = Color.Black
                                GoTo out
                            End If
                        Next

                        'if its not a keyword
                        'color black every unkown word
                        Me.RichTextBox1.SelectionColor = Color.Black
                        Me.RichTextBox1.SelectedText = buffer.ToString
out:
                        buffer.Remove(0, buffer.Length)
                        buffer.Append(text(i))
                        word.Remove(0, word.Length)
                        word.Append(text(i))
                        Me.RichTextBox1.SelectionStart = i 'reset cursor position
                    End If

                ElseIf text(i) = vbLf Then
                    ' A line feed ends the pending word like a delimiter does, but on a match the
                    ' line feed is inserted together with the word in the match color; without a
                    ' match it is appended to buffer and the whole buffer goes in Black.
                    word_str = buffer.ToString.Substring(word.Length)

                    For j = 0 To lstHint.Items.Count - 1 'search if its a hint
                        If word_str.ToUpper = lstHint.Items(j).ToString.ToUpper Then
                            'if yes color chocolate
                            Me.RichTextBox1.SelectionColor = Color.Black
                            Me.RichTextBox1.SelectedText = word.ToString
                            Me.RichTextBox1.SelectionColor = Color.Chocolate

                            Me.RichTextBox1.SelectedText = lstHint.Items(j).ToString & vbLf
                            Me.RichTextBox1.SelectionColor = Color.Black
                            GoTo out2
                        End If
                    Next

                    For j = 0 To lstKeyWords.Items.Count - 1 'search if its a keyword
                        If word_str.ToUpper = lstKeyWords.Items(j).ToString.ToUpper Then
                            'if yes color blue
                            Me.RichTextBox1.SelectionColor = Color.Black
                            Me.RichTextBox1.SelectedText = word.ToString
                            Me.RichTextBox1.SelectionColor = Color.Blue
                            Me.RichTextBox1.SelectedText = lstKeyWords.Items(j).ToString & vbLf
                            Me.RichTextBox1.SelectionColor = Color.Black
                            GoTo out2
                        End If
                    Next

                    'if its not a keyword
                    'color black every unkown word
                    Me.RichTextBox1.SelectionColor = Color.Black
                    buffer.Append(text(i))
                    Me.RichTextBox1.SelectedText = buffer.ToString

out2:
                    ' Unlike the delimiter branch, nothing carries over: the line feed is already
                    ' inserted, so the next line starts with empty builders.
                    buffer.Remove(0, buffer.Length)
                    word.Remove(0, word.Length)
                    Me.RichTextBox1.SelectionStart = i + 1 'reset cursor position
                Else
                    ' A word character is only buffered; it marks that a word is pending.
                    CanChangeColor = False
                    buffer.Append(text(i))
                End If
            End If
        Next i

        If addedLf Then
            ' Removes the line feed added at the start; text.Length - 1 is its index because the
            ' rebuilt box matches the extended copy.
            Me.RichTextBox1.Select(text.Length - 1, 1)
            Me.RichTextBox1.SelectedText = ""
        End If

    End Sub

    Private Sub lstHint_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstHint.Click
        ' Inserts the chosen hint at the caret in Black, replacing any selected text, hides the
        ' list and puts the caret right after the inserted word.
        Dim pos As Integer = RichTextBox1.SelectionStart
        Me.RichTextBox1.SelectionStart = pos
        Me.RichTextBox1.SelectionColor = Color.Black
        Me.RichTextBox1.SelectedText = lstHint.SelectedItem.ToString
        lstHint.Visible = False
        Me.RichTextBox1.SelectionStart = pos + lstHint.SelectedItem.ToString.Length
        Me.RichTextBox1.SelectionLength = 0
    End Sub


    Private Sub lstHint_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstHint.KeyDown
        ' Plain Space or Enter accepts the selected hint; Ctrl+Space is left to lstHint_KeyUp,
        ' which switches to the keyword list.
        If e.KeyCode = Keys.Space AndAlso e.Control = False Then
            lstHint_Click(sender, e)
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            lstHint_Click(sender, e)
        End If
    End Sub

    Private Sub lstHint_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstHint.KeyUp
        If e.Control AndAlso e.KeyCode = Keys.Space Then
            lstHint.Visible = False
            lstKeyWords.Visible = True
            lstKeyWords.Focus()
        End If
    End Sub


    Private Sub RichTextBox1_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles RichTextBox1.KeyUp

        ' Static keeps this flag between key presses, so successive Ctrl+Space presses alternate
        ' between showing the hint list and the keyword list.
        Static isKeywordSelected As Boolean = False
        Dim _1stime As Integer
        Dim newline As Integer

        If e.Control AndAlso e.KeyCode = Keys.Space Then

            ' Steps the caret back one character, unless it is already at the start, before the
            ' list is placed at that character.
            If RichTextBox1.SelectionStart <> 0 Then
                Me.RichTextBox1.SelectionStart = Me.RichTextBox1.SelectionStart - 1
            End If

            If Not isKeywordSelected Then
                ' GetPositionFromCharIndex gives the character's point in the text box's client
                ' area, which becomes the list's top-left corner.
                lstHint.Location = Me.RichTextBox1.GetPositionFromCharIndex(Me.RichTextBox1.SelectionStart)
                lstKeyWords.Visible = False
                lstHint.Visible = True
                lstHint.Focus()
            Else
                lstKeyWords.Location = Me.RichTextBox1.GetPositionFromCharIndex(Me.RichTextBox1.SelectionStart)
                lstHint.Visible = False
                lstKeyWords.Visible = True
                lstKeyWords.Focus()
            End If
            isKeywordSelected = Not isKeywordSelected
            Exit Sub

        Else
            ' Any other key hides both pop-ups.
            lstHint.Visible = False
            lstKeyWords.Visible = False
            ' For the quote key a full recolor runs only when the caret is at the first character
            ' of its line; either way control falls through to the RefreshRow call at the end.
            If e.KeyCode = Keys.OemQuotes Then
                comment = True
                _1stime = Me.RichTextBox1.SelectionStart
                Me.RichTextBox1.SelectionStart = _1stime

                Me.RichTextBox1.SelectionColor = Color.Green
                newline = Me.RichTextBox1.GetLineFromCharIndex(_1stime)
                If _1stime = Me.RichTextBox1.GetFirstCharIndexFromLine(newline) Then
                    Me.RefreshSyntaxColor()
                    Me.RichTextBox1.SelectionStart = _1stime
                End If

            ElseIf e.KeyCode = Keys.Enter Then
                ' Enter splits one line into two, so the whole text is recolored, the caret is
                ' restored, and the single-line refresh below is skipped.
                comment = False
                Me.RichTextBox1.SelectionColor = Color.Black
                _1stime = Me.RichTextBox1.SelectionStart
                Me.RefreshSyntaxColor()
                Me.RichTextBox1.SelectionStart = _1stime
                Exit Sub
            End If
        End If


        ' Every other key recolors only the caret's line.
        Me.RefreshRow(RichTextBox1.GetLineFromCharIndex(Me.RichTextBox1.SelectionStart))
    End Sub

    Private Sub lstKeyWords_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lstKeyWords.Click
        ' Same as lstHint_Click but inserts in Blue and then sets the color back to Black, so text
        ' typed next is not Blue.
        Dim pos As Integer = RichTextBox1.SelectionStart
        Me.RichTextBox1.SelectionStart = pos
        Me.RichTextBox1.SelectionColor = Color.Blue
        Me.RichTextBox1.SelectedText = lstKeyWords.SelectedItem.ToString
        lstKeyWords.Visible = False
        Me.RichTextBox1.SelectionStart = pos + lstKeyWords.SelectedItem.ToString.Length
        Me.RichTextBox1.SelectionLength = 0
        Me.RichTextBox1.SelectionColor = Color.Black
    End Sub


    Private Sub lstKeyWords_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstKeyWords.KeyDown
        ' Plain Space or Enter accepts the selected keyword; Ctrl+Space goes to lstKeyWords_KeyUp,
        ' which switches back to the hint list.
        If e.KeyCode = Keys.Space AndAlso e.Control = False Then
            lstKeyWords_Click(sender, e)
            Exit Sub
        End If
        If e.KeyCode = Keys.Enter Then
            lstKeyWords_Click(sender, e)
        End If
    End Sub

    Private Sub lstKeyWords_KeyUp(ByVal sender As Object, ByVal e As KeyEventArgs) Handles lstKeyWords.KeyUp

        If e.Control AndAlso e.KeyCode = Keys.Space Then

            lstKeyWords.Visible = False
            lstHint.Visible = True


            lstHint.Focus()
        End If
    End Sub


    Private Sub UserControl1_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        ' The text box is made to fill the control, here and again on every resize. Setting
        ' SelectedIndex to 0 requires each list to hold at least one item by the time the control
        ' loads.
        Me.RichTextBox1.Size = Me.Size
        lstHint.SelectedIndex = 0
        lstKeyWords.SelectedIndex = 0
    End Sub

    Private Sub SyntaxColorToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SyntaxColorToolStripMenuItem.Click
        ' Lets the user start a full recolor from the menu item.
        Me.RefreshSyntaxColor()
    End Sub

    Private Sub NewRichTextBox_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Resize
        Me.RichTextBox1.Size = Me.Size
    End Sub

End Class
