' Validates the cells of a settings grid where each row holds a PGN text box, a page selector, a
' reserved-bit selector and a transmit-period text box. A control's Name is its numeric grid
' index, read as row = index Mod 32 and column = index \ 32. The Validating handlers cancel focus
' changes on bad input and mark the offending box yellow. Accepted PGNs push bits 16 and 17 into
' the row's two selectors, while a page selection change writes bit 16 back into the PGN text, so
' the text and the selectors stay in step.
Partial Public Class diaSettings
    Inherits Form

    ''' <summary>
    ''' Each check that fails runs the same steps: mark the box yellow, refocus and select its text,
    ''' show a message, set e.Cancel so focus stays put, and exit. Checks run in order: numeric,
    ''' range, low-byte rule, reserved values, then duplicates.
    ''' </summary>
    Private Sub SupportedPGN_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        Dim tmp As UInt32
        Dim Offset As Integer
        ' The sender's Name is converted late-bound to an Integer, so it must hold digits. For
        ' example, Name "70" addresses SupportedPGN(6, 2).
        i = sender.name
        Try
            ' Empty or non-numeric text, negative numbers and values above UInt32 range all throw
            ' here and land in the catch.
            tmp = Convert.ToUInt32(SupportedPGN(i Mod 32, i \ 32).Text)
        Catch ex As Exception
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("Supported PGN must be decimal", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End Try

        ' The limit is 18 bits, &H3FFFF = 262143, which leaves room for the page bit (16) and the
        ' reserved bit (17).
        If tmp > &H3FFFF& Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("Supported PGN is too big, it must be less than 262144", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If

        ' When bits 15..8 are below 240, the low byte must be zero. For example, 61184 (&HEF00)
        ' passes, 61185 fails, and 65281 (&HFF01) passes because its high byte is 255.
        If ((tmp And &HFF00&) < &HF000&) Then
            If (tmp And 255&) <> 0 Then
                SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
                SupportedPGN(i Mod 32, i \ 32).Focus()
                SupportedPGN(i Mod 32, i \ 32).SelectAll()
                MessageBox.Show("PGN LSB mus be 0 when PGN's bit15 to bit8 <240", "Error Input in PGN")
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' The ten checks that follow refuse a fixed set of values. The comparison uses all 18
        ' bits, so a listed value with bit 16 set, such as 59904 + 65536 = 125440, does not match.
        If ((tmp And &H3FFFF&) = 59904&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN 59904 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 59392&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN Ack=59392 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 51456&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN 51456 is not supported, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 60416&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN TP=60416 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 60160&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN TP.DT=60160 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 60928&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN 60928 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 65240&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN 65240 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 65260&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN VIN=65260 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 65226&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN DM1=65226 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        If ((tmp And &H3FFFF&) = 65235&) Then
            SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
            SupportedPGN(i Mod 32, i \ 32).Focus()
            SupportedPGN(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("PGN DM11=65235 is built-in supported PGN, Please change to other customized PGN", "Error Input in PGN")
            e.Cancel = True
            Exit Sub
        End If
        ' Only earlier rows of the same column are compared, so row 0 skips this step. The
        ' comparison is on trimmed text, not on the parsed number.
        If (i Mod 32 > 0) Then
            For Offset = 0 To (i Mod 32 - 1)
                If Trim(SupportedPGN(Offset, i \ 32).Text) = Trim(SupportedPGN(i Mod 32, i \ 32).Text) Then
                    SupportedPGN(Offset, i \ 32).BackColor = Color.Yellow
                    SupportedPGN(i Mod 32, i \ 32).BackColor = Color.Yellow
                    SupportedPGN(i Mod 32, i \ 32).Focus()
                    SupportedPGN(i Mod 32, i \ 32).SelectAll()
                    MessageBox.Show("Two Supported PGNs has the same value", "Error Input in PGN")
                    e.Cancel = True
                    Exit Sub
                Else
                    ' Clears a yellow mark left on an earlier row by a previous duplicate hit.
                    SupportedPGN(Offset, i \ 32).BackColor = System.Drawing.SystemColors.Window
                End If
            Next
        End If
        ' All checks passed, so the box returns to the normal window colour.
        SupportedPGN(i Mod 32, i \ 32).BackColor = System.Drawing.SystemColors.Window


        ' Bit 16 drives the page selector and bit 17 drives the reserved selector. For example,
        ' 196608 (&H30000) sets both to index 1.
        PGNPage(i Mod 32, i \ 32).SelectedIndex = ((tmp >> 16) And 1)
        PGNRes(i Mod 32, i \ 32).SelectedIndex = ((tmp >> 17) And 1)

    End Sub
    ''' <summary>
    ''' Accepts 0, which the message calls on request, or 50 to 65535 ms. Anything else cancels the
    ''' focus change.
    ''' </summary>
    Private Sub PGNTransmitPeriods_Validating(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)
        Dim i As Integer
        Dim tmp As Integer
        i = sender.name
        Try
            ' Convert.ToUInt16 throws for blank text, non-digits, negatives and anything above
            ' 65535, so those inputs never reach the range test below.
            tmp = Convert.ToUInt16(PGNTransmitPeriods(i Mod 32, i \ 32).Text)
        Catch ex As Exception
            PGNTransmitPeriods(i Mod 32, i \ 32).BackColor = Color.Yellow
            PGNTransmitPeriods(i Mod 32, i \ 32).Focus()
            PGNTransmitPeriods(i Mod 32, i \ 32).SelectAll()
            MessageBox.Show("Transmit Periods must be 50 to 65535 ms or 0 ms (On request)", "Error Input in broadcast " &
                            "Periods")
            e.Cancel = True
            Exit Sub
        End Try
        ' Values 1 to 49 fail here. A value of 0 falls into the inner Else and is accepted.
        If ((tmp < 50) OrElse (tmp > &HFFFF)) Then
            If (tmp <> 0) Then
                PGNTransmitPeriods(i Mod 32, i \ 32).BackColor = Color.Yellow
                PGNTransmitPeriods(i Mod 32, i \ 32).Focus()
                PGNTransmitPeriods(i Mod 32, i \ 32).SelectAll()
                MessageBox.Show("Transmit Periods must be 50 to 65535 ms or 0 ms (On request)", "Error Input in broadcast " &
                                "Periods")
                e.Cancel = True
            Else
                PGNTransmitPeriods(i Mod 32, i \ 32).BackColor = System.Drawing.SystemColors.Window
            End If
        Else
            PGNTransmitPeriods(i Mod 32, i \ 32).BackColor = System.Drawing.SystemColors.Window
        End If
    End Sub
    ''' <summary>
    ''' Keeps bit 16 of the row's PGN text equal to the page selector's index. Validation does not
    ''' run here.
    ''' </summary>
    Private Sub PGNPage_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim id As Integer
        Dim tmp As UInt32

        id = sender.name
        ' Blank text is replaced with "0" so the conversion below succeeds. Selecting page 1 on an
        ' empty box therefore yields 65536.
        If Trim(SupportedPGN(id Mod 32, id \ 32).Text) = "" Then
            SupportedPGN(id Mod 32, id \ 32).Text = "0"
        End If
        Try
            tmp = Convert.ToUInt32(SupportedPGN(id Mod 32, id \ 32).Text)
        Catch ex As Exception
            ' Non-numeric text is left untouched. It will be reported when the PGN box itself is
            ' validated.
            Exit Sub
        End Try
        If (PGNPage(id Mod 32, id \ 32).SelectedIndex) = 0 Then
            ' &H3FFFF Xor &H10000 = &H2FFFF, which clears bit 16 and also any bits above 17.
            tmp = tmp And (&H3FFFF& Xor &H10000)
        Else
            tmp = tmp Or &H10000
        End If
        ' Setting bit 16 on 61184 gives 126720. The UInt32 is converted implicitly to its decimal
        ' string.
        SupportedPGN(id Mod 32, id \ 32).Text = tmp
    End Sub
End Class
