Partial Public Class diaSettings
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the third channel's quantity spinner changes. It keeps one rule for k from 1
    ''' to 30: entry box k and option checkbox k, both with the _3 suffix, are enabled exactly when
    ''' k is at most the chosen quantity. Every branch sets all 60 controls. The result therefore
    ''' depends only on the new value, not on which value came before. NumericUpDown raises
    ''' ValueChanged only when Value actually changes, so before the first change the controls keep
    ''' whatever Enabled state they already had. Disabling a control does not clear a TextBox's Text
    ''' or a CheckBox's Checked, so boxes above the quantity still hold their last entries. The
    ''' Handles clause needs numReceivedCANID_Qty3 to be declared WithEvents under exactly this
    ''' name.
    ''' </summary>
    Private Sub numReceivedCANID_Qty3_ValueChanged(sender As Object, e As EventArgs) Handles numReceivedCANID_Qty3.ValueChanged

        ' NumericUpDown.Value is Decimal, so this variable matches it and no conversion happens.
        ' The Integer literals in the Case clauses widen to Decimal, and each comparison is exact.
        Dim mIndex As Decimal
        ' Value is read once, so the selected branch and all 60 assignments use the same value.
        mIndex = numReceivedCANID_Qty3.Value
        ' Only the whole values 1 through 30 have a Case, and there is no Case Else. If the value
        ' is 0, negative, above 30, or has a fractional part such as 2.5, no branch runs and every
        ' box and checkbox keeps its previous Enabled state.
        Select Case mIndex
            ' *** Qty 1
            Case 1
                ' Quantity 1: only box 1 accepts input. Boxes 2 to 30 are switched off here even
                ' when an earlier, larger quantity had enabled them. That is why the whole range
                ' is written, not just the one box that changed.
                txtReceiveCANID1_3.Enabled = True
                ' Box 2 is the first one past a quantity of 1. Its Text stays in place while it is
                ' disabled.
                txtReceiveCANID2_3.Enabled = False
                ' Going from any quantity q down to 1 turns boxes 2 through q off, and the boxes
                ' above q were already off, so they are written False again with no visible
                ' change. For example, a drop from 6 to 1 changes boxes 2 to 6, five boxes in all.
                ' It leaves boxes 7 to 30 exactly as they were before the spinner moved.
                txtReceiveCANID3_3.Enabled = False
                txtReceiveCANID4_3.Enabled = False
                txtReceiveCANID5_3.Enabled = False
                txtReceiveCANID6_3.Enabled = False
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                ' WinForms raises a control's EnabledChanged only when its Enabled value actually
                ' changes. Writing False to a box that is already disabled therefore does nothing
                ' visible and raises no event. The long run of False writes costs little, and it
                ' lets one branch cover every quantity the spinner may have come from, whether
                ' that was 2 or 30.
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                ' Box 30 is the highest index any branch writes, because no Case goes above 30. If
                ' a box numbered 31 were added to the form, it would need a line in each of the 30
                ' branches. Without those lines it would keep whatever Enabled state it started
                ' with, at every quantity.
                txtReceiveCANID30_3.Enabled = False

                ' Checkbox k goes with box k, so the checkboxes follow the same cut: 1 on and 29
                ' off. Counting the boxes too, 2 of the 60 controls are enabled.
                chkD1ASMessageID1_3.Enabled = True
                ' Checkbox 2 is turned off together with box 2, so the pair at index 2 cannot end
                ' this branch in different states. A disabled checkbox cannot be toggled by a
                ' click, but this handler leaves its Checked value, ticked or not, exactly as it
                ' was.
                chkD1ASMessageID2_3.Enabled = False
                chkD1ASMessageID3_3.Enabled = False
                chkD1ASMessageID4_3.Enabled = False
                chkD1ASMessageID5_3.Enabled = False
                chkD1ASMessageID6_3.Enabled = False
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                ' Checkboxes 2 to 30 are written in ascending order, matching the box column
                ' above. No line in this handler reads a control's state, so the order of the 60
                ' writes inside a branch has no effect on the final result.
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                ' After this last write of branch 1, only the pair at index 1 can take input.
                ' Painting happens from the message loop, so the user sees the result of all 60
                ' writes together once the handler returns, not one box at a time.
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 2
            Case 2
                ' Quantity 2: boxes 1 and 2 are enabled and 28 are disabled. Coming down from 3 or
                ' more turns box 3 and the boxes above it off here.
                txtReceiveCANID1_3.Enabled = True
                ' Writing True to box 2 enables it in effect only if its containers are enabled
                ' too. WinForms reports a child control as disabled while its parent is disabled,
                ' whatever this handler has written. Coming up from 1 to 2, this line and the
                ' checkbox 2 line below are the only writes that change anything.
                txtReceiveCANID2_3.Enabled = True
                ' If the caret was in box 3 when the quantity dropped to 2, disabling the box here
                ' stops any further typing into it. The text already typed stays in the box, and
                ' it is usable again once the quantity rises back to 3 or more.
                txtReceiveCANID3_3.Enabled = False
                txtReceiveCANID4_3.Enabled = False
                txtReceiveCANID5_3.Enabled = False
                txtReceiveCANID6_3.Enabled = False
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 and 2 match the two enabled boxes. That makes 4 of 60 controls
                ' enabled and 56 disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                ' Checkbox 3 follows box 3 past the cut. Because of this pairing, an index is
                ' either fully usable, box and checkbox both, or fully blocked. No branch leaves
                ' one control of a pair on and the other off.
                chkD1ASMessageID3_3.Enabled = False
                chkD1ASMessageID4_3.Enabled = False
                chkD1ASMessageID5_3.Enabled = False
                chkD1ASMessageID6_3.Enabled = False
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 3
            Case 3
                ' Quantity 3: boxes 1 to 3 are on and boxes 4 to 30 are off, which is 27 disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                ' Box 4 is the first disabled index at a quantity of 3. Moving from 2 to 3 changes
                ' only box 3 and checkbox 3. Moving from 5 down to 3 changes boxes 4 and 5 and the
                ' matching checkboxes, four controls in all, and leaves the other 56 untouched in
                ' effect.
                txtReceiveCANID4_3.Enabled = False
                txtReceiveCANID5_3.Enabled = False
                txtReceiveCANID6_3.Enabled = False
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes use the same cut at 3, giving 6 enabled and 54 disabled controls in
                ' total.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                ' Checkboxes from 4 up lose their Enabled state here but keep their Checked state.
                ' A checkbox that was ticked at a higher quantity therefore stays ticked while it
                ' is greyed out. It shows as ticked and usable again once the quantity rises past
                ' its index.
                chkD1ASMessageID4_3.Enabled = False
                chkD1ASMessageID5_3.Enabled = False
                chkD1ASMessageID6_3.Enabled = False
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 4
            Case 4
                ' Quantity 4: the first four boxes take input and the remaining 26 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                ' Box 5 starts the disabled run at a quantity of 4. Under the rule that index k is
                ' enabled when k is at most the quantity, 5 is greater than 4, so it gets False.
                ' Boxes 1 to 4 satisfy the rule and were set True in the lines above.
                txtReceiveCANID5_3.Enabled = False
                txtReceiveCANID6_3.Enabled = False
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Four checkboxes are enabled to match the boxes, for 8 of 60 controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                ' Checkbox 5 is the first checkbox turned off at quantity 4. This branch also runs
                ' when code sets Value to 4, not only on a user click, because NumericUpDown
                ' raises ValueChanged for any assignment that changes the value.
                chkD1ASMessageID5_3.Enabled = False
                chkD1ASMessageID6_3.Enabled = False
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 5
            Case 5
                ' Quantity 5: boxes 1 to 5 are on and 25 are off. Raising the spinner from 4 to 5
                ' changes only box 5, but all 30 are rewritten anyway.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                ' Box 6 is the first box past a quantity of 5. A drop from 30 to 5 turns off boxes
                ' 6 to 30, twenty-five boxes, starting from this line. Their Text values stay in
                ' place, so a later rise shows the same entries again.
                txtReceiveCANID6_3.Enabled = False
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 5 are enabled and 6 to 30 disabled. That is 10 enabled controls
                ' with the boxes.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                ' Checkbox 6 starts the run of 25 False checkbox writes. In every branch the
                ' checkbox block comes after the box block. Nothing between the two blocks reads a
                ' control, so the order decides only which column is written first, not the state
                ' that results.
                chkD1ASMessageID6_3.Enabled = False
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 6
            Case 6
                ' Quantity 6: six boxes are on and 24 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                ' Box 7 is the first index left off at a quantity of 6. From 5 to 6, box 6 and
                ' checkbox 6 change. From 7 to 6, box 7 and checkbox 7 change. From 12 down to 6,
                ' boxes 7 to 12 and their six checkboxes change, twelve controls in all.
                txtReceiveCANID7_3.Enabled = False
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Six checkboxes follow the six boxes, so 12 of the 60 controls are enabled and 48
                ' are disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                ' Checkbox 7 goes off with box 7. A disabled CheckBox ignores mouse clicks and
                ' keyboard toggling, so at this quantity the Checked state of checkboxes 7 to 30
                ' can change only through code, never through the user.
                chkD1ASMessageID7_3.Enabled = False
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 7
            Case 7
                ' Quantity 7: boxes 1 to 7 are on and boxes 8 to 30 are off, which is 23 disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                ' Box 8 opens the run of 23 False writes at quantity 7. Decimal equality ignores
                ' trailing zeros, so a Value of 7.0 still matches Case 7 and lands here. Only a
                ' value with a non-zero fractional part misses every Case.
                txtReceiveCANID8_3.Enabled = False
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' The checkbox cut also falls after 7, for 14 enabled controls in total.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                ' Checkbox 8 is the first one disabled at quantity 7. After this branch, indices 1
                ' to 7 accept input in both columns and indices 8 to 30 accept none, whatever the
                ' spinner showed before.
                chkD1ASMessageID8_3.Enabled = False
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 8
            Case 8
                ' Quantity 8: eight boxes are on and 22 are off. Boxes 9 and above are disabled
                ' even if the user typed into them at a higher quantity.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                ' Box 8 is the only box that changes when the quantity rises from 7 to 8. The
                ' seven writes above it repeat True on boxes that were already on, and repeating a
                ' value raises no EnabledChanged.
                txtReceiveCANID8_3.Enabled = True
                ' Box 9 is the first box disabled at quantity 8. A drop from 15 to 8 switches off
                ' boxes 9 to 15, seven boxes, starting at this line. The fifteen boxes above them,
                ' 16 to 30, are simply written False again.
                txtReceiveCANID9_3.Enabled = False
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 8 are on. Together with the boxes that makes 16 enabled and 44
                ' disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                ' Checkbox 9 starts the 22 disabled checkboxes. In each branch, the number of
                ' False checkbox writes, 30 minus the quantity, equals the number of False box
                ' writes. At quantity 8 both numbers are 22.
                chkD1ASMessageID9_3.Enabled = False
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 9
            Case 9
                ' Quantity 9: boxes 1 to 9 take input and 21 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                ' Box 9 is the last single-digit box and the highest enabled box at this quantity.
                ' For any quantity from 9 to 30 it gets True, and for 1 to 8 it gets False.
                txtReceiveCANID9_3.Enabled = True
                ' Box 10 is off at a quantity of 9. Going from 10 down to 9, this line and the
                ' checkbox 10 line further down are the only writes that change a control. The
                ' other 58 writes repeat what branch 10 left.
                txtReceiveCANID10_3.Enabled = False
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Nine checkboxes are enabled to match, for 18 of 60 controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                ' Checkbox 10 and the 20 after it are disabled, 21 in all, the same number as the
                ' boxes. A value matched by Case 9 leaves exactly this state, whether the spinner
                ' came from 1 or from 30.
                chkD1ASMessageID10_3.Enabled = False
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 10
            Case 10
                ' Quantity 10: this is the first branch with a two-digit enabled box, box 10.
                ' Boxes 11 to 30, twenty of them, are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                ' Box 11 is the first box disabled at quantity 10. Dropping from 20 to 10 changes
                ' boxes 11 to 20, ten boxes, while boxes 21 to 30 were already off and stay off.
                txtReceiveCANID11_3.Enabled = False
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 10 are on and 20 are off, so 20 controls are enabled overall.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                ' Checkbox 11 heads the 20 disabled checkboxes. A ticked checkbox in this range
                ' keeps its tick. Raising the quantity to 11 or more makes it usable again with
                ' the tick still set.
                chkD1ASMessageID11_3.Enabled = False
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 11
            Case 11
                ' Quantity 11: eleven boxes are on and 19 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                ' Box 11 is enabled only at quantities from 11 to 30. It is the last True write in
                ' the box column for this branch, so a rise from 10 to 11 changes this box and
                ' checkbox 11 and nothing else.
                txtReceiveCANID11_3.Enabled = True
                ' Box 12 is the first disabled box at quantity 11. Moving from 11 up to 12 later
                ' changes this box and checkbox 12. Moving from 11 down to 10 changes box 11 and
                ' checkbox 11 instead.
                txtReceiveCANID12_3.Enabled = False
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' The checkboxes are cut after 11 as well, leaving 22 enabled and 38 disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                ' Checkbox 12 is the first checkbox off at quantity 11. If the form or a container
                ' holding these controls is itself disabled, checkboxes 1 to 11 also show as
                ' disabled even though this branch wrote True to them, because a child's effective
                ' Enabled follows its parent.
                chkD1ASMessageID12_3.Enabled = False
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 12
            Case 12
                ' Quantity 12: boxes 1 to 12 are on and boxes 13 to 30 are off, which is 18
                ' disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                ' Box 13 is the first disabled box at quantity 12. A jump from 3 to 12 turns on
                ' boxes 4 to 12, nine boxes, in the lines above. The writes from this line on then
                ' find boxes 13 to 30 already off.
                txtReceiveCANID13_3.Enabled = False
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Twelve checkboxes are enabled, for 24 of 60 controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                ' Checkbox 13 goes off with box 13. The same split is written to both columns, so
                ' the two columns of 30 stay in step row by row: row k is usable in both or in
                ' neither.
                chkD1ASMessageID13_3.Enabled = False
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 13
            Case 13
                ' Quantity 13: thirteen boxes take input and 17 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                ' Box 13 turns on here. Quantity 13 is the smallest value at which box 13 accepts
                ' input, and each higher Case up to 30 also sets it True.
                txtReceiveCANID13_3.Enabled = True
                ' Box 14 is the first box disabled at quantity 13. Going from 14 down to 13, this
                ' line and the checkbox 14 line are the only state changes. The other 58 writes
                ' repeat what branch 14 left.
                txtReceiveCANID14_3.Enabled = False
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 13 are on, which gives 26 enabled controls in total.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                ' Checkbox 14 starts the 17 disabled checkboxes at quantity 13. Any Checked state
                ' here is left as it was, so a later rise to 14 brings checkbox 14 back with its
                ' previous tick or lack of one.
                chkD1ASMessageID14_3.Enabled = False
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 14
            Case 14
                ' Quantity 14: boxes 1 to 14 are on and 16 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                ' Box 15 is the first disabled box at quantity 14. A rise from 14 to 15 enables
                ' only this box and checkbox 15. A drop from 30 to 14 disables boxes 15 to 30,
                ' sixteen boxes, from this line on.
                txtReceiveCANID15_3.Enabled = False
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Fourteen checkboxes are enabled to match, so 28 controls are on and 32 are off.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                ' Checkbox 15 and those after it, sixteen in all, are disabled. Each write in the
                ' handler sets only the Enabled property. No Text and no Checked value is written
                ' anywhere in any branch.
                chkD1ASMessageID15_3.Enabled = False
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 15
            Case 15
                ' Quantity 15 is the midpoint: 15 boxes are on and 15 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                ' Box 15 is the last box that takes input at this quantity. The rule that k is at
                ' most 15 holds for indices 1 to 15 and fails for 16 to 30, which is exactly the
                ' True and False split in this column.
                txtReceiveCANID15_3.Enabled = True
                ' Box 16 is the first disabled box at quantity 15. Going from 16 down to 15, this
                ' box and checkbox 16 are the only two controls whose state changes.
                txtReceiveCANID16_3.Enabled = False
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes split the same way, 15 and 15, so exactly half of the 60 controls are
                ' enabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                ' Checkbox 16 begins the second half of the checkbox column, all disabled here.
                ' From 20 down to 15, this run disables checkboxes 16 to 20, five of them, and
                ' finds 21 to 30 already off.
                chkD1ASMessageID16_3.Enabled = False
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 16
            Case 16
                ' Quantity 16: sixteen boxes are on and boxes 17 to 30 are off, which is 14
                ' disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                ' Box 16 is the highest enabled box at quantity 16. This is the first branch,
                ' counting up, in which more boxes are enabled than disabled.
                txtReceiveCANID16_3.Enabled = True
                ' Box 17 is the first disabled box at quantity 16. Rising from 10 to 16 turns on
                ' boxes 11 to 16, six boxes, in the lines above. These False writes then find
                ' boxes 17 to 30 already off.
                txtReceiveCANID17_3.Enabled = False
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 16 are enabled, so 32 controls are on and 28 are off.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                ' Checkbox 17 is the first checkbox off at quantity 16. A disabled control takes
                ' no input, so if checkbox 17 had keyboard focus it can no longer be toggled with
                ' the space bar after this line.
                chkD1ASMessageID17_3.Enabled = False
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 17
            Case 17
                ' Quantity 17: boxes 1 to 17 take input and 13 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                ' Box 17 turns on at quantity 17 and gets True again in every higher Case up to
                ' 30. For quantities 1 to 16 it gets False.
                txtReceiveCANID17_3.Enabled = True
                ' Box 18 is the first disabled box at quantity 17. A drop from 25 to 17 turns off
                ' eight boxes, 18 to 25, starting at this line. Boxes 26 to 30 were already off.
                txtReceiveCANID18_3.Enabled = False
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Seventeen checkboxes follow the boxes, for 34 of 60 controls enabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                ' Checkbox 18 is the first checkbox disabled at quantity 17. Seventeen pairs, each
                ' a box and checkbox at the same index, are usable, and thirteen pairs are
                ' blocked.
                chkD1ASMessageID18_3.Enabled = False
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 18
            Case 18
                ' Quantity 18: eighteen boxes are on and 12 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                ' Box 19 is the first box left off at quantity 18. A drop from 19 to 18 changes
                ' just this box and checkbox 19. The other 58 writes match what branch 19 had
                ' already set.
                txtReceiveCANID19_3.Enabled = False
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' The checkbox cut falls after 18, giving 36 enabled and 24 disabled controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                ' Checkbox 19 begins the 12 disabled checkboxes. If the spinner then moves to a
                ' value that matches no Case, such as a fractional one, this 18-pair state is what
                ' stays on screen.
                chkD1ASMessageID19_3.Enabled = False
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 19
            Case 19
                ' Quantity 19: boxes 1 to 19 are on and boxes 20 to 30 are off, which is 11
                ' disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                ' Box 20 is the first disabled box at quantity 19. Rising from 1 to 19 turns on
                ' eighteen boxes, 2 to 19, in the lines above. That is the largest change any rise
                ' ending at 19 can make, and box 20 stays off throughout.
                txtReceiveCANID20_3.Enabled = False
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Nineteen checkboxes are enabled, so 38 controls are on in total.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                ' Checkbox 20 is the first checkbox off at quantity 19. Checkboxes 20 to 30 keep
                ' any tick they had, because this branch changes only their Enabled flag.
                chkD1ASMessageID20_3.Enabled = False
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 20
            Case 20
                ' Quantity 20: twenty boxes take input and the last 10 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                ' Box 20 is on for quantities 20 through 30 and off for 1 through 19. This branch
                ' is the lowest one that writes True to it.
                txtReceiveCANID20_3.Enabled = True
                ' Box 21 is the first disabled box at quantity 20. A drop from 30 to 20 disables
                ' boxes 21 to 30, ten boxes, and their checkboxes below, twenty controls in all.
                txtReceiveCANID21_3.Enabled = False
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 20 are on and 21 to 30 are off, which makes 40 enabled and 20
                ' disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                ' Checkbox 21 starts the last ten checkboxes, all disabled at quantity 20.
                ' Together with boxes 21 to 30 above, the last third of both columns is blocked,
                ' and their stored text and ticks remain.
                chkD1ASMessageID21_3.Enabled = False
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 21
            Case 21
                ' Quantity 21: boxes 1 to 21 are on and 9 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                ' Box 21 is enabled from quantity 21 upward. Coming up from 20 to 21, this write
                ' and the checkbox 21 write are the only two that change a control.
                txtReceiveCANID21_3.Enabled = True
                ' Box 22 is the first box off at quantity 21. From 21 up to 22, this box and
                ' checkbox 22 turn on. From 21 down to 20, box 21 and checkbox 21 turn off
                ' instead.
                txtReceiveCANID22_3.Enabled = False
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Twenty-one checkboxes match the boxes, for 42 of 60 controls enabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                ' Checkbox 22 is the first of nine disabled checkboxes. A disabled checkbox is
                ' drawn greyed, so the user can see which of the 30 rows are open at this
                ' quantity.
                chkD1ASMessageID22_3.Enabled = False
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 22
            Case 22
                ' Quantity 22: twenty-two boxes are on and boxes 23 to 30 are off, which is 8
                ' disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                ' Box 23 is the first disabled box at quantity 22. Raising the quantity from 15 to
                ' 22 turns on boxes 16 to 22, seven boxes, in the lines above. These eight False
                ' writes then find boxes 23 to 30 already off.
                txtReceiveCANID23_3.Enabled = False
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' The checkboxes are cut after 22, leaving 44 enabled and 16 disabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                ' Checkbox 23 is the first of eight checkboxes off at quantity 22. A jump straight
                ' from 22 to 30 would turn all eight back on in branch 30, together with boxes 23
                ' to 30.
                chkD1ASMessageID23_3.Enabled = False
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 23
            Case 23
                ' Quantity 23: boxes 1 to 23 take input and 7 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                ' Box 23 is enabled at quantity 23 and above. A rise from 22 to 23 changes only
                ' this box and checkbox 23.
                txtReceiveCANID23_3.Enabled = True
                ' Box 24 is the first disabled box at quantity 23. From 24 down to 23, only box 24
                ' and checkbox 24 change. From 30 down to 23, boxes 24 to 30 and their checkboxes,
                ' fourteen controls, change.
                txtReceiveCANID24_3.Enabled = False
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Twenty-three checkboxes are enabled, so 46 controls are on in total.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                ' Checkbox 24 begins the seven disabled checkboxes at quantity 23. Its Checked
                ' value is neither read nor written in this handler, so a tick set earlier
                ' survives being disabled here.
                chkD1ASMessageID24_3.Enabled = False
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 24
            Case 24
                ' Quantity 24: twenty-four boxes are on and the last 6 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                ' Box 24 is the last True write in the box column at quantity 24. It is enabled
                ' for every quantity from 24 to 30.
                txtReceiveCANID24_3.Enabled = True
                ' Box 25 is the first disabled box at quantity 24. Rising from 20 to 24 turns on
                ' boxes 21 to 24 above, four boxes. The six lines from here then find boxes 25 to
                ' 30 already off.
                txtReceiveCANID25_3.Enabled = False
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 24 are on, giving 48 enabled and 12 disabled controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                ' Checkbox 25 starts the last six checkboxes, all disabled. A Value of 24.0
                ' matches Case 24 because Decimal equality ignores trailing zeros, so it reaches
                ' these lines too.
                chkD1ASMessageID25_3.Enabled = False
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 25
            Case 25
                ' Quantity 25: boxes 1 to 25 are on and boxes 26 to 30 are off, which is 5
                ' disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                ' Box 25 takes input at quantity 25 and above. It is the highest box that branch
                ' 25 turns on.
                txtReceiveCANID25_3.Enabled = True
                ' Box 26 is the first disabled box at quantity 25. Going from 26 down to 25, this
                ' box and checkbox 26 are the only controls that change. From 30 down to 25, boxes
                ' 26 to 30 change.
                txtReceiveCANID26_3.Enabled = False
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Twenty-five checkboxes follow the boxes, for 50 of 60 controls enabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                ' Checkbox 26 is the first of the five disabled checkboxes. Each further step up
                ' by one frees one more pair, so 26 frees index 26, and so on, until 30 frees all
                ' of them.
                chkD1ASMessageID26_3.Enabled = False
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 26
            Case 26
                ' Quantity 26: twenty-six boxes take input and 4 are disabled.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                txtReceiveCANID25_3.Enabled = True
                ' Box 26 is the highest enabled box at quantity 26. A rise from 25 to 26 changes
                ' only this box and checkbox 26.
                txtReceiveCANID26_3.Enabled = True
                ' Box 27 is the first disabled box at quantity 26. A drop from 30 to 26 switches
                ' off boxes 27 to 30, four boxes, starting at this line, and the text in each is
                ' kept.
                txtReceiveCANID27_3.Enabled = False
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' The checkbox cut falls after 26, so 52 controls are on and 8 are off.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                chkD1ASMessageID26_3.Enabled = True
                ' Checkbox 27 starts the four disabled checkboxes at quantity 26. Any tick already
                ' on checkboxes 27 to 30 stays set while they are greyed, and it shows again when
                ' they are re-enabled.
                chkD1ASMessageID27_3.Enabled = False
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 27
            Case 27
                ' Quantity 27: boxes 1 to 27 are on and only 28, 29 and 30 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                txtReceiveCANID25_3.Enabled = True
                txtReceiveCANID26_3.Enabled = True
                ' Box 27 turns on at quantity 27. It is the last of 27 True writes in the box
                ' column of this branch.
                txtReceiveCANID27_3.Enabled = True
                ' Box 28 is the first disabled box at quantity 27. Going from 28 down to 27, this
                ' box and checkbox 28 are the only state changes among the 60 writes.
                txtReceiveCANID28_3.Enabled = False
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Twenty-seven checkboxes are enabled, for 54 enabled and 6 disabled controls.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                chkD1ASMessageID26_3.Enabled = True
                chkD1ASMessageID27_3.Enabled = True
                ' Checkbox 28 begins the three disabled checkboxes. A rise to 28, 29 or 30 next
                ' would free one, two or all three of them, together with their boxes.
                chkD1ASMessageID28_3.Enabled = False
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 28
            Case 28
                ' Quantity 28: twenty-eight boxes are on and boxes 29 and 30 are off.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                txtReceiveCANID25_3.Enabled = True
                txtReceiveCANID26_3.Enabled = True
                txtReceiveCANID27_3.Enabled = True
                ' Box 28 is enabled at quantity 28 and above. A rise from 27 to 28 changes only
                ' this box and checkbox 28.
                txtReceiveCANID28_3.Enabled = True
                ' Box 29 is the first disabled box at quantity 28. A drop from 30 to 28 turns
                ' boxes 29 and 30 off, and checkboxes 29 and 30 follow below.
                txtReceiveCANID29_3.Enabled = False
                txtReceiveCANID30_3.Enabled = False

                ' Checkboxes 1 to 28 are on and the last two are off, which makes 56 of 60
                ' controls enabled.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                chkD1ASMessageID26_3.Enabled = True
                chkD1ASMessageID27_3.Enabled = True
                chkD1ASMessageID28_3.Enabled = True
                ' Checkbox 29 is the first of the last two checkboxes, both off at quantity 28.
                ' Their Checked values are left as they were, so any ticks return when the
                ' quantity reaches 29 or 30.
                chkD1ASMessageID29_3.Enabled = False
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 29
            Case 29
                ' Quantity 29: every box except box 30 takes input.
                txtReceiveCANID1_3.Enabled = True
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                txtReceiveCANID25_3.Enabled = True
                txtReceiveCANID26_3.Enabled = True
                txtReceiveCANID27_3.Enabled = True
                txtReceiveCANID28_3.Enabled = True
                ' Box 29 is the last True write in the box column at quantity 29. Moving from 28
                ' to 29 changes only this box and checkbox 29.
                txtReceiveCANID29_3.Enabled = True
                ' Box 30 is the only box still disabled at a quantity of 29.
                txtReceiveCANID30_3.Enabled = False

                ' Twenty-nine checkboxes are enabled, so 58 controls are on and 2 are off.
                chkD1ASMessageID1_3.Enabled = True
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                chkD1ASMessageID26_3.Enabled = True
                chkD1ASMessageID27_3.Enabled = True
                chkD1ASMessageID28_3.Enabled = True
                ' Checkbox 29 is enabled from quantity 29 upward. Moving from 30 down to 29
                ' changes only checkbox 30 and box 30, and the other 58 writes repeat their
                ' earlier values.
                chkD1ASMessageID29_3.Enabled = True
                ' Checkbox 30 stays off, matching box 30 above.
                chkD1ASMessageID30_3.Enabled = False

                ' *** Qty 30
            Case 30
                ' Quantity 30 is the highest value with a Case, and every box is enabled. Any
                ' value above 30 matches no branch, so the controls keep the state from the last
                ' value that did.
                txtReceiveCANID1_3.Enabled = True
                ' At quantity 30 every index meets the rule that k is at most 30, so each of the
                ' 30 box writes is True. A rise from 1 to 30 turns on 29 boxes here, boxes 2 to
                ' 30.
                txtReceiveCANID2_3.Enabled = True
                txtReceiveCANID3_3.Enabled = True
                txtReceiveCANID4_3.Enabled = True
                txtReceiveCANID5_3.Enabled = True
                txtReceiveCANID6_3.Enabled = True
                txtReceiveCANID7_3.Enabled = True
                txtReceiveCANID8_3.Enabled = True
                txtReceiveCANID9_3.Enabled = True
                txtReceiveCANID10_3.Enabled = True
                txtReceiveCANID11_3.Enabled = True
                txtReceiveCANID12_3.Enabled = True
                txtReceiveCANID13_3.Enabled = True
                txtReceiveCANID14_3.Enabled = True
                txtReceiveCANID15_3.Enabled = True
                txtReceiveCANID16_3.Enabled = True
                txtReceiveCANID17_3.Enabled = True
                txtReceiveCANID18_3.Enabled = True
                txtReceiveCANID19_3.Enabled = True
                txtReceiveCANID20_3.Enabled = True
                txtReceiveCANID21_3.Enabled = True
                txtReceiveCANID22_3.Enabled = True
                txtReceiveCANID23_3.Enabled = True
                txtReceiveCANID24_3.Enabled = True
                txtReceiveCANID25_3.Enabled = True
                txtReceiveCANID26_3.Enabled = True
                txtReceiveCANID27_3.Enabled = True
                txtReceiveCANID28_3.Enabled = True
                txtReceiveCANID29_3.Enabled = True
                ' Box 30 is enabled only in this branch. Quantity 30 is the one Case under which
                ' it takes input, and every lower Case writes False to it.
                txtReceiveCANID30_3.Enabled = True

                ' All 30 checkboxes are on, so all 60 controls are enabled. This branch writes no
                ' False because no index lies past the quantity.
                chkD1ASMessageID1_3.Enabled = True
                ' All 30 checkboxes are set True here. Going from 29 to 30, only checkbox 30 and
                ' box 30 change, while the other 58 writes repeat True on controls that were
                ' already on.
                chkD1ASMessageID2_3.Enabled = True
                chkD1ASMessageID3_3.Enabled = True
                chkD1ASMessageID4_3.Enabled = True
                chkD1ASMessageID5_3.Enabled = True
                chkD1ASMessageID6_3.Enabled = True
                chkD1ASMessageID7_3.Enabled = True
                chkD1ASMessageID8_3.Enabled = True
                chkD1ASMessageID9_3.Enabled = True
                chkD1ASMessageID10_3.Enabled = True
                chkD1ASMessageID11_3.Enabled = True
                chkD1ASMessageID12_3.Enabled = True
                chkD1ASMessageID13_3.Enabled = True
                chkD1ASMessageID14_3.Enabled = True
                chkD1ASMessageID15_3.Enabled = True
                chkD1ASMessageID16_3.Enabled = True
                chkD1ASMessageID17_3.Enabled = True
                chkD1ASMessageID18_3.Enabled = True
                chkD1ASMessageID19_3.Enabled = True
                chkD1ASMessageID20_3.Enabled = True
                chkD1ASMessageID21_3.Enabled = True
                chkD1ASMessageID22_3.Enabled = True
                chkD1ASMessageID23_3.Enabled = True
                chkD1ASMessageID24_3.Enabled = True
                chkD1ASMessageID25_3.Enabled = True
                chkD1ASMessageID26_3.Enabled = True
                chkD1ASMessageID27_3.Enabled = True
                chkD1ASMessageID28_3.Enabled = True
                chkD1ASMessageID29_3.Enabled = True
                ' Checkbox 30 is the last write of the handler. After it, all 60 controls are
                ' enabled, and any text or ticks left from earlier quantities become usable again
                ' as they were.
                chkD1ASMessageID30_3.Enabled = True
        End Select

    End Sub
End Class
