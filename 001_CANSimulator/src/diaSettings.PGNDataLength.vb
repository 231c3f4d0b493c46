' Keeps a grid of PGN data-slot combo boxes consistent with the data-length choice for the same
' position, and sets or clears one bit of a typed PGN number. Each handler converts the sender's
' Name to an integer and splits it into a first index (Mod 32) and a second index (integer
' division by 32), so the controls in PGNDLC, PGNData, PGNRes and SupportedPGN that share that
' pair act as one row. The length handler walks the eight PGNData slots in order, from slot 0 to
' slot 7. As it goes, it keeps a running byte width of the selections, disables slots already
' covered by a wider earlier entry, and clears selections that no longer fit. The other handler
' rewrites the SupportedPGN text so that bit 17 follows the PGNRes choice.
Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs when a length combo changes. Its SelectedIndex n puts slots 0 to n in range: slots
    ''' above n are disabled and emptied, and slot 0 is always enabled. Each slot from 1 to n is
    ''' enabled unless the bytes already counted reach into it. Overflow past n + 1 bytes clears
    ''' selections, but only at the checkpoints each branch has. A SelectedIndex outside 0 to 7,
    ''' such as -1, matches no branch and changes nothing.
    ''' </summary>
    Private Sub PGNDLC_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The Name is converted implicitly through late binding, so a non-numeric Name throws
        ' here. For example, a Name of 70 gives 70 Mod 32 = 6 and 70 \ 32 = 2, so this call works
        ' on PGNDLC(6, 2) and on PGNData(k, 6, 2) for k from 0 to 7.
        Dim idT As Integer = sender.name
        Dim i As Integer
        ' Running byte width of the slots visited so far. It starts at 0, so an empty slot 0
        ' (SelectedIndex -1) adds nothing and leaves slot 1 enabled.
        Dim LenOfData As Integer = 0

        ' Length index 0 allows one slot and a total width of one byte.
        If PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 0 Then
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                ' Width rule used in every branch: list entries 0 to 10 count as one byte, and
                ' entries from 11 upward read LenOfAnalog(i - 11). So entry 11 uses
                ' LenOfAnalog(0), entry 12 uses LenOfAnalog(1), and so on.
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
                ' An entry wider than one byte cannot fit a one-slot length, so slot 0 is emptied.
                ' For example, if LenOfAnalog(0) were 2, picking entry 11 gives LenOfData 2 > 1
                ' and that choice is dropped.
                If LenOfData > 1 Then
                    PGNData(0, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
                ' Slot 0 is re-enabled even if it was just cleared, so the user can pick again.
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
            End If

            ' Slots 1 to 7 are outside a one-slot length, so each one is greyed out and emptied.
            ' The IsNot Nothing guards skip array cells that hold no control.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '---------------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 1 Then
            ' Length index 1 puts slots 0 and 1 in range, with a width limit of 2.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                ' Slot 0 sets the starting width; later slots add to it with +=.
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
                ' When slot 0 alone is wider than two bytes, both in-range selections are cleared.
                ' LenOfData is not reset afterward, so the slot 1 check below still sees slot 0's
                ' former width.
                If LenOfData > 2 Then
                    PGNData(0, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 1 is covered by slot 0 when slot 0 already counts for two or more bytes.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' The slot's own selection is added even when the slot was just disabled.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Example: slot 0 at entry 3 (one byte) plus slot 1 at entry 5 (one byte) gives 2,
                ' which fits. If a wider slot 1 entry raises the sum to 3, only slot 1 is emptied.
                If LenOfData > 2 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slots 2 to 7 lie beyond a two-slot length and are disabled and emptied.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 2 Then
            ' Length index 2 puts slots 0 to 2 in range, with a width limit of 3.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
                ' When slot 0 alone is wider than three bytes, all three in-range slots are
                ' emptied.
                If LenOfData > 3 Then
                    PGNData(0, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 1 is disabled when slot 0 spans two or more bytes and enabled otherwise.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' This adds slot 1's width to the total from slot 0.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow found at slot 1 empties slots 1 and 2 and keeps slot 0 as chosen.
                If LenOfData > 3 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 2 is covered once slots 0 and 1 together span more than two bytes. Example:
            ' slot 0 at one byte plus a two-byte slot 1 entry gives LenOfData 3 > 2, so slot 2 is
            ' disabled.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' This adds slot 2's width, completing the total for the three in-range slots.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Only slot 2 is emptied here, since slots 0 and 1 already passed their checks.
                If LenOfData > 3 Then
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slots 3 to 7 lie past a three-slot length.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '--------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 3 Then
            ' Length index 3 puts slots 0 to 3 in range, with a width limit of 4. This branch has
            ' no overflow check right after slot 0; the first check follows slot 1.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 1 is greyed out when slot 0 is two or more bytes wide.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 1's width is added to the running total.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 1 empties slots 1 to 3 and leaves slot 0 as chosen.
                If LenOfData > 4 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 2 is covered when slots 0 and 1 already span three or more bytes.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' This adds slot 2's width.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 2 empties slots 2 and 3 only.
                If LenOfData > 4 Then
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 3 is covered when the first three slots already span four or more bytes. For
            ' example, one byte plus a three-byte entry gives 4 > 3, so slot 3 is disabled.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 3 Then
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 3 is the last in range, so its width completes the total.
                i = PGNData(3, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Only slot 3 is emptied when the final total passes 4.
                If LenOfData > 4 Then
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slots 4 to 7 lie past a four-slot length.
            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '----------------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 4 Then
            ' Length index 4 puts slots 0 to 4 in range, with a width limit of 5. As with index 3,
            ' the first overflow check follows slot 1.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 1 is disabled when slot 0 spans two or more bytes.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 1's width is added to the total from slot 0.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 1 empties slots 1 to 4 and keeps slot 0.
                If LenOfData > 5 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 2 is covered once earlier slots span three or more bytes.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 2's width is added.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 2 empties slots 2 to 4.
                If LenOfData > 5 Then
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 3 is covered once earlier slots span four or more bytes.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 3 Then
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 3's width is added.
                i = PGNData(3, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 3 empties slots 3 and 4.
                If LenOfData > 5 Then
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 4, the last in range, is covered once earlier slots span five or more bytes.
            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 4 Then
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 4's width completes the total for this length.
                i = PGNData(4, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Only slot 4 is emptied when the final total passes 5.
                If LenOfData > 5 Then
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slots 5 to 7 lie past a five-slot length.
            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '----------------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 5 Then
            ' Length index 5 puts slots 0 to 5 in range, with a width limit of 6.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 1 is disabled when slot 0 spans two or more bytes.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 1's width is added to the running total.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 1 empties every in-range slot after slot 0, that is, slots 1 to
                ' 5.
                If LenOfData > 6 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 2 is covered when slots 0 and 1 span three or more bytes.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 2's width is added.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 2 empties slots 2 to 5.
                If LenOfData > 6 Then
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 3 is covered when earlier slots span four or more bytes.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 3 Then
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 3's width is added.
                i = PGNData(3, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 3 empties slots 3 to 5.
                If LenOfData > 6 Then
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 4 is covered when earlier slots span five or more bytes.
            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 4 Then
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 4's width is added.
                i = PGNData(4, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 4 empties slots 4 and 5.
                If LenOfData > 6 Then
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 5 is the last in range and is covered when earlier slots span six or more
            ' bytes.
            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 5 Then
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 5's width completes the total for this length.
                i = PGNData(5, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Only slot 5 is emptied when the final total passes 6.
                If LenOfData > 6 Then
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slots 6 and 7 lie past a six-slot length.
            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If

            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '----------------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 6 Then
            ' Length index 6 puts slots 0 to 6 in range, with a width limit of 7.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 1 is disabled when slot 0 spans two or more bytes.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 1's width is added to the running total.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 1 empties slots 1 to 6 and keeps slot 0.
                If LenOfData > 7 Then
                    PGNData(1, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 2 is covered when earlier slots span three or more bytes.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 2's width is added.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 2 empties slots 2 to 6.
                If LenOfData > 7 Then
                    PGNData(2, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 3 is covered when earlier slots span four or more bytes.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 3 Then
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 3's width is added.
                i = PGNData(3, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 3 empties slots 3 to 6.
                If LenOfData > 7 Then
                    PGNData(3, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 4 is covered when earlier slots span five or more bytes.
            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 4 Then
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 4's width is added.
                i = PGNData(4, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 4 empties slots 4 to 6.
                If LenOfData > 7 Then
                    PGNData(4, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 5 is covered when earlier slots span six or more bytes.
            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 5 Then
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 5's width is added.
                i = PGNData(5, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Overflow at slot 5 empties slots 5 and 6.
                If LenOfData > 7 Then
                    PGNData(5, idT Mod 32, idT \ 32).SelectedIndex = -1
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 6, the last in range, is covered when earlier slots span seven or more bytes.
            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 6 Then
                    PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(6, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 6's width completes the total.
                i = PGNData(6, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
                ' Only slot 6 is emptied when the final total passes 7.
                If LenOfData > 7 Then
                    PGNData(6, idT Mod 32, idT \ 32).SelectedIndex = -1
                End If
            End If

            ' Slot 7 is the only slot past a seven-slot length.
            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                PGNData(7, idT Mod 32, idT \ 32).SelectedIndex = -1
            End If
            '----------------------------------------------------------
        ElseIf PGNDLC(idT Mod 32, idT \ 32).SelectedIndex = 7 Then
            ' Length index 7 puts all eight slots in range. This branch only enables or disables
            ' slots by the bytes counted so far and never clears a selection.
            If PGNData(0, idT Mod 32, idT \ 32) IsNot Nothing Then
                PGNData(0, idT Mod 32, idT \ 32).Enabled = True
                i = PGNData(0, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData = 1
                    Else
                        LenOfData = LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 1 is disabled when slot 0 spans two or more bytes.
            If PGNData(1, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 1 Then
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(1, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 1's width is added; no limit is checked in this branch.
                i = PGNData(1, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 2 is covered when earlier slots span three or more bytes.
            If PGNData(2, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 2 Then
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(2, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 2's width is added.
                i = PGNData(2, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 3 is covered when earlier slots span four or more bytes.
            If PGNData(3, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 3 Then
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(3, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 3's width is added.
                i = PGNData(3, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 4 is covered when earlier slots span five or more bytes.
            If PGNData(4, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 4 Then
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(4, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 4's width is added.
                i = PGNData(4, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 5 is covered when earlier slots span six or more bytes.
            If PGNData(5, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 5 Then
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(5, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 5's width is added.
                i = PGNData(5, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 6 is covered when earlier slots span seven or more bytes.
            If PGNData(6, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 6 Then
                    PGNData(6, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(6, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' Slot 6's width is added.
                i = PGNData(6, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If

            ' Slot 7 is covered when slots 0 to 6 already span eight or more bytes. For example, a
            ' four-byte entry in slot 0 plus one byte each in slots 4, 5 and 6 gives 7, so slot 7
            ' stays enabled.
            If PGNData(7, idT Mod 32, idT \ 32) IsNot Nothing Then
                If LenOfData > 7 Then
                    PGNData(7, idT Mod 32, idT \ 32).Enabled = False
                Else
                    PGNData(7, idT Mod 32, idT \ 32).Enabled = True
                End If
                ' This adds the last slot's width to the total; the total is not used after this
                ' point.
                i = PGNData(7, idT Mod 32, idT \ 32).SelectedIndex
                If i <> -1 Then
                    If i <= 10 Then
                        LenOfData += 1
                    Else
                        LenOfData += LenOfAnalog(i - 11)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Rewrites the PGN text at the same position so that bit 17 (value &amp;H20000) follows the
    ''' PGNRes choice. Index 0 clears that bit. Any other index, including -1, sets it. After a
    ''' successful parse, the text box holds the result as a decimal number.
    ''' </summary>
    Private Sub PGNRes_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        ' The sender's Name is split into the same (Mod 32, \ 32) pair as in the length handler,
        ' so a Name of 70 targets SupportedPGN(6, 2).
        Dim idT As Integer = sender.name


        ' A blank or whitespace-only box is first set to "0", so toggling on an empty field gives
        ' 0 or 131072.
        If Trim(SupportedPGN(idT Mod 32, idT \ 32).Text) = "" Then
            SupportedPGN(idT Mod 32, idT \ 32).Text = "0"
        End If

        Dim PGN As UInt32
        Try
            ' Text outside the range 0 to 4294967295, or text that is not a whole number, makes
            ' Convert.ToUInt32 throw. Examples are "abc", "-5" and "4294967296". The handler then
            ' returns and leaves the text as typed.
            PGN = Convert.ToUInt32(SupportedPGN(idT Mod 32, idT \ 32).Text)
        Catch ex As Exception
            Exit Sub
        End Try

        ' Masking with &H1FFFF keeps only bits 0 to 16, so it clears bit 17 and every higher bit.
        ' For example, 258048 (&H3F000) becomes 126976 (&H1F000), and 300000 (&H493E0) becomes
        ' 37856 (&H093E0).
        If PGNRes(idT Mod 32, idT \ 32).SelectedIndex = 0 Then
            PGN = PGN And &H1FFFF
        Else
            ' The OR sets bit 17 and keeps every other bit, including any above it. For example,
            ' 126976 (&H1F000) becomes 258048 (&H3F000), and a value that already has the bit
            ' stays the same.
            PGN = PGN Or &H20000
        End If

        ' The UInt32 is turned into its decimal string by implicit conversion when it is assigned
        ' to Text.
        SupportedPGN(idT Mod 32, idT \ 32).Text = PGN
    End Sub

End Class
